' Imports language texts into the EditLanguage form's data. Menu commands collect source strings
' in one of two ways: from a chosen text file, or, when a debugger is attached, by scanning a
' project folder's .vb files. Five BackgroundWorker handlers then write line-per-row text into the
' LANGUAGES and LANGUAGE_REPLACEMENTS tables. Each DoWork handler receives a Background object,
' pairs its text lines with the language's rows in ROWID order and runs all updates as one script;
' the matching RunWorkerCompleted handler then calls PopulateLanguage, clears bPopulate and hides
' prbStat on the UI thread. The remaining handlers keep the tblLanguage3 navigator combo in step
' with HELP_NAVIGATOR and let right clicks on grid cells pick help files, fonts, alignment and
' sizes through dialogs.
Partial Public Class EditLanguage
	Inherits System.Windows.Forms.Form

#Region " Class Variables "

#End Region

	''' <summary>
	''' With a debugger attached, the strings come from scanning source files; otherwise they come
	''' from a text file with one string per line. The scan skips blank lines and passes
	''' sActualLanguage to CT. The file path passes every line, blank ones included, with no
	''' language argument, and refreshes with sActualLanguage instead of an empty string as the
	''' second PopulateLanguage argument.
	''' </summary>
	Private Sub mnuImportRElements_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImportRElements.Click
		If Debugger.IsAttached Then
			Me.fbdProject.Description = Me.oLanguage.CT("Projektordner öffnen")
			' Starts the folder browser one level above the application's base directory.
			Me.fbdProject.SelectedPath = Directorys.GetParentDirectory(Directorys.GetBaseDirectory())
			If Me.fbdProject.ShowDialog = System.Windows.Forms.DialogResult.OK Then
				Dim sText() As String
				' Carriage returns are removed before splitting on line feeds, so CRLF and LF line
				' ends both give one entry per line.
				sText = Me.GetChangeText(Me.fbdProject.SelectedPath, "oLanguage").Replace(ControlChars.Cr, "").Split(ControlChars.Lf)
				For Each item As String In sText
					If Not String.IsNullOrWhiteSpace(item) Then
						Me.oLanguage.CT(item, Me.sActualLanguage)
					End If
				Next item
				Me.PopulateLanguage(Me.sActualLanguage, "", 0)
				' Lets the refreshed grid paint before the modal message box blocks the UI thread.
				Application.DoEvents()
				MessageBox.Show(Me.oLanguage.CT("Elemente-Liste nachgeführt"), Me.oLanguage.CT("Aktualisierung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		Else
			Me.ofdLoad.Title = Me.oLanguage.CT("Elemente-Liste importieren")
			Me.ofdLoad.Filter = Me.oLanguage.CT("Textdatei") & " .txt|*.txt"
			Me.ofdLoad.Multiselect = False
			If Me.ofdLoad.ShowDialog = System.Windows.Forms.DialogResult.OK Then
				Using ReadWrite1 As New ReadWrite(Me.ofdLoad.FileName)
					' The import file is decoded as UTF-8, unlike the source files read in
					' GetChangeText.
					ReadWrite1.CodePage = System.Text.Encoding.UTF8

					Dim sText() As String = ReadWrite1.ReadFileToString.Replace(ControlChars.Cr, "").Split(ControlChars.Lf)
					For Each item As String In sText
						Call Me.oLanguage.CT(item)
					Next item
				End Using
				Me.PopulateLanguage(Me.sActualLanguage, Me.sActualLanguage, 0)
				Application.DoEvents()
				MessageBox.Show(Me.oLanguage.CT("Elemente-Liste nachgeführt"), Me.oLanguage.CT("Aktualisierung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		End If
	End Sub

	''' <summary>
	''' Clears the editor text box for this list; the H and R variants below clear dfEditor3 and
	''' dfEditor2 respectively.
	''' </summary>
	Private Sub mnuEmptyCList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEmptyCList.Click
		Me.dfEditor.Text = ""
	End Sub

	Private Sub mnuEmptyHList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEmptyHList.Click
		Me.dfEditor3.Text = ""
	End Sub

	Private Sub mnuEmptyRList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEmptyRList.Click
		Me.dfEditor2.Text = ""
	End Sub

	''' <summary>
	''' Returns every string literal passed as first argument to sLanguageObject.CT( in the folder's
	''' .vb files, deduplicated and joined one per line, with a trailing newline after the last
	''' entry.
	''' </summary>
	Private Function GetChangeText(ByVal sFolder As String, ByVal sLanguageObject As String) As String
		Dim sFiles As String() = Directorys.GetFilesInDirectory(sFolder, ".vb", False, False, Directorys.eFileSort.None)
		Dim sFind As String = sLanguageObject.Trim & ".CT("""
		Dim sText As String = ""
		Dim l_List As New List(Of String)

		Using ReadWrite1 As New ReadWrite()
			For Each item As String In sFiles
				' Each source file is read with code page 28591 rather than UTF-8.
				ReadWrite1.CodePage = System.Text.Encoding.GetEncoding(28591)
				Dim sRead As String = ReadWrite1.ReadFileToString(item)
				' Each pass cuts sRead to just after the next match, takes the literal up to its
				' closing quote, then cuts past that quote, so the loop ends once no further match
				' remains.
				While sRead.IndexOf(sFind) > -1
					sRead = sRead.Substring(sRead.IndexOf(sFind) + sFind.Length)
					' Doubled quotes are masked as || only to locate the closing quote. The mask
					' has the same length, so the index is valid on the unmasked text. Example:
					' after CT(" the text Say ""hi""") masks to Say ||hi||"), which puts the
					' closing quote at index 10; the literal Say ""hi"" then unescapes to Say
					' "hi".
					l_List.Add(sRead.Substring(0, sRead.Replace("""""", "||").IndexOf(""""c)).Replace("""""", """"))
					sRead = sRead.Substring(sRead.Replace("""""", "||").IndexOf(""""c) + 1)
				End While
			Next item
		End Using
		' Deduplication runs once over the results of all files, so a string used in several files
		' appears only once.
		l_List = RemoveDoubleItems(l_List)
		For Each item As String In l_List
			sText &= item & Environment.NewLine
		Next item
		Return (sText)
	End Function

	''' <summary>
	''' Keeps the first occurrence of each value in input order; the dictionary serves only as a set
	''' for the duplicate test.
	''' </summary>
	Private Shared Function RemoveDoubleItems(ByVal oList As List(Of String)) As List(Of String)
		Dim dContains As New Dictionary(Of String, String)
		Dim oListNew As New List(Of String)
		For Each Value As String In oList
			' Trimming and doubling of single quotes happen before the duplicate test, so " It's "
			' and "It's" both become It''s and count as one. Values that are empty after trimming
			' are dropped.
			Value = Value.Trim.Replace("'", "''")
			If Not dContains.ContainsKey(Value) AndAlso Not String.IsNullOrEmpty(Value) Then
				dContains.Add(Value, String.Empty)
				oListNew.Add(Value)
			End If
		Next Value
		Return (oListNew)
	End Function

	''' <summary>
	''' Writes the lines of Background.sText into the TEXT column of the LANGUAGES rows for
	''' Background.sLanguage, pairing lines with rows in ascending ROWID order.
	''' </summary>
	Private Sub bgwTextIn_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwTextIn.DoWork
		Dim Background As Background = CType(e.Argument, Background)

		Dim sLanguage As String() = Nothing
		' Row i takes line i+1, so the first line is never written. Example: lines x, A, B with
		' ROWIDs 3 and 7 set row 3 to A and row 7 to B.
		Dim sObject As String() = Background.sText.Replace(ControlChars.Cr, "").Split(ControlChars.Lf)
		Dim sSQLScript As New System.Text.StringBuilder()

		Using db1 As New Database(Background.tConnection, "")
			db1.DataTableName = "LANGUAGES"

			' Apostrophes in the language name are doubled so the SQL literal stays intact.
			db1.SqlDataSet("SELECT ROWID FROM LANGUAGES WHERE [LANGUAGE] ='" & Replace(Background.sLanguage, "'", "''") & "' ORDER BY ROWID")
			Try
				For i As Integer = 0 To db1.DataRowCount - 1
					db1.GetDataRow(sLanguage, i)
					' A | in a line becomes a line break in the stored text, and apostrophes are
					' doubled for the SQL literal. Each Update call returns statement text, which
					' is collected here rather than executed one by one.
					sSQLScript.Append(db1.Update("[TEXT]", "'" & sObject(i + 1).Replace("|", Environment.NewLine).Replace("'", "''") & "'", "", "WHERE ROWID =" & sLanguage(0), True))
					sSQLScript.AppendLine(";")
				Next i
			Catch
			End Try
			' The script runs after the Try block. If the loop throws, for example because there
			' are fewer text lines than rows, the statements collected up to that point are still
			' executed.
			db1.UpdateDatabaseScriptFast2(sSQLScript.ToString, False)
		End Using
	End Sub

	''' <summary>
	''' Runs on the UI thread once DoWork ends. It reloads the grid for the language chosen in
	''' coLanguage, clears bPopulate and hides the progress bar; an error from DoWork is not shown.
	''' </summary>
	Private Sub bgwTextIn_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwTextIn.RunWorkerCompleted
		Me.PopulateLanguage(Me.coLanguage.Text, "", 0)
		Me.bPopulate = False
		Me.prbStat.Visible = False
	End Sub

	''' <summary>
	''' Same pairing of lines to ROWID-ordered rows as the text import, writing TOOL_TIP_TEXT
	''' instead of TEXT.
	''' </summary>
	Private Sub bgwTipIn_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwTipIn.DoWork
		Dim Background As Background = CType(e.Argument, Background)

		Dim sLanguage As String() = Nothing
		Dim sObject As String() = Background.sText.Replace(ControlChars.Cr, "").Split(ControlChars.Lf)
		Dim sSQLScript As New System.Text.StringBuilder()
		Using db1 As New Database(Background.tConnection, "")
			db1.DataTableName = "LANGUAGES"
			db1.SqlDataSet("SELECT ROWID FROM LANGUAGES WHERE [LANGUAGE] ='" & Replace(Background.sLanguage, "'", "''") & "' ORDER BY ROWID")
			Try
				For i As Integer = 0 To db1.DataRowCount - 1
					db1.GetDataRow(sLanguage, i)
					sSQLScript.Append(db1.Update("TOOL_TIP_TEXT", "'" & sObject(i + 1).Replace("|", Environment.NewLine).Replace("'", "''") & "'", "", "WHERE ROWID =" & sLanguage(0), True))
					sSQLScript.AppendLine(";")
				Next i
			Catch
			End Try
			db1.UpdateDatabaseScriptFast2(sSQLScript.ToString, False)
		End Using
	End Sub

	Private Sub bgwTipIn_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwTipIn.RunWorkerCompleted
		Me.PopulateLanguage(Me.coLanguage.Text, "", 0)
		Me.bPopulate = False
		Me.prbStat.Visible = False
	End Sub

	''' <summary>
	''' Same line-to-row pairing as the text import, but against LANGUAGE_REPLACEMENTS and its
	''' REPLACEMENT column.
	''' </summary>
	Private Sub bgwReplaceIn_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwReplaceIn.DoWork
		Dim Background As Background = CType(e.Argument, Background)

		Dim sLanguage As String() = Nothing
		Dim sObject As String() = Background.sText.Replace(ControlChars.Cr, "").Split(ControlChars.Lf)
		Dim sSQLScript As New System.Text.StringBuilder()

		' bPopulate is set here on the worker thread and cleared again in
		' bgwReplaceIn_RunWorkerCompleted.
		Me.bPopulate = True

		Using db1 As New Database(Background.tConnection, "")
			db1.DataTableName = "LANGUAGE_REPLACEMENTS"
			db1.SqlDataSet("SELECT ROWID FROM LANGUAGE_REPLACEMENTS WHERE [LANGUAGE] ='" & Replace(Background.sLanguage, "'", "''") & "' ORDER BY ROWID")
			Try
				For i As Integer = 0 To db1.DataRowCount - 1
					db1.GetDataRow(sLanguage, i)
					sSQLScript.Append(db1.Update("REPLACEMENT", "'" & sObject(i + 1).Replace("|", Environment.NewLine).Replace("'", "''") & "'", "", "WHERE ROWID =" & sLanguage(0), True))
					sSQLScript.AppendLine(";")
				Next i
			Catch
			End Try
			db1.UpdateDatabaseScriptFast2(sSQLScript.ToString, False)
		End Using
	End Sub

	Private Sub bgwReplaceIn_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwReplaceIn.RunWorkerCompleted
		Me.PopulateLanguage(Me.coLanguage.Text, "", 0)
		Me.bPopulate = False
		Me.prbStat.Visible = False
	End Sub

	''' <summary>
	''' Writes HELP_STRING. Unlike the other imports, the script runs inside the Try and any
	''' exception is rethrown. A failure in the loop therefore executes none of the collected
	''' statements and reaches bgwHelpIn_RunWorkerCompleted as e.Error.
	''' </summary>
	Private Sub bgwHelpIn_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwHelpIn.DoWork
		Dim Background As Background = CType(e.Argument, Background)

		Dim sLanguage As String() = Nothing
		Dim sObject As String() = Background.sText.Replace(ControlChars.Cr, "").Split(ControlChars.Lf)
		Dim sSQLScript As New System.Text.StringBuilder()

		Me.bPopulate = True
		Using db1 As New Database(Background.tConnection, "")
			db1.DataTableName = "LANGUAGES"
			db1.SqlDataSet("SELECT ROWID FROM LANGUAGES WHERE [LANGUAGE] ='" & Replace(Background.sLanguage, "'", "''") & "' ORDER BY ROWID")
			Try
				For i As Integer = 0 To db1.DataRowCount - 1
					db1.GetDataRow(sLanguage, i)
					sSQLScript.Append(db1.Update("HELP_STRING", "'" & sObject(i + 1).Replace("|", Environment.NewLine).Replace("'", "''") & "'", "", "WHERE ROWID =" & sLanguage(0), True))
					sSQLScript.AppendLine(";")
				Next i
				db1.UpdateDatabaseScriptFast2(sSQLScript.ToString, False)
				sSQLScript = Nothing
			Catch
				Throw
			End Try
		End Using
	End Sub

	Private Sub bgwHelpIn_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwHelpIn.RunWorkerCompleted
		Me.PopulateLanguage(Me.coLanguage.Text, "", 0)
		Me.bPopulate = False
		Me.prbStat.Visible = False
		' e.Error carries the exception rethrown in bgwHelpIn_DoWork; the grid has already been
		' refreshed when the message appears.
		If e.Error IsNot Nothing Then
			MessageBox.Show(e.Error.Message, Me.oLanguage.CT("Aktualisierung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
		End If
	End Sub

	''' <summary>
	''' Same line-to-row pairing as the text import, writing the HELP_NAMESPACE column.
	''' </summary>
	Private Sub bgwUrlIn_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwUrlIn.DoWork
		Dim Background As Background = CType(e.Argument, Background)

		Dim sLanguage As String() = Nothing
		Dim sObject As String() = Background.sText.Replace(ControlChars.Cr, "").Split(ControlChars.Lf)
		Dim sSQLScript As New System.Text.StringBuilder()

		Me.bPopulate = True

		Using db1 As New Database(Background.tConnection, "")
			db1.DataTableName = "LANGUAGES"
			db1.SqlDataSet("SELECT ROWID FROM LANGUAGES WHERE [LANGUAGE] ='" & Replace(Background.sLanguage, "'", "''") & "' ORDER BY ROWID")
			Try
				For i As Integer = 0 To db1.DataRowCount - 1
					db1.GetDataRow(sLanguage, i)
					sSQLScript.Append(db1.Update("HELP_NAMESPACE", "'" & sObject(i + 1).Replace("|", Environment.NewLine).Replace("'", "''") & "'", "", "WHERE ROWID =" & sLanguage(0), True))
					sSQLScript.AppendLine(";")
				Next i
			Catch
			End Try
			db1.UpdateDatabaseScriptFast2(sSQLScript.ToString, False)
		End Using
	End Sub

	Private Sub bgwUrlIn_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwUrlIn.RunWorkerCompleted
		Me.PopulateLanguage(Me.coLanguage.Text, "", 0)
		Me.bPopulate = False
		Me.prbStat.Visible = False
	End Sub

	''' <summary>
	''' Sets each tblLanguage3 row's Nav combo cell from the navigator name stored in
	''' HELP_NAVIGATOR.
	''' </summary>
	Private Sub PopulateNavigatorCombo()
		Try
			' Maps each navigator name to its position in the Nav column's item list; for example,
			' Index gives 2, so the cell receives cbColumn.Items(2).
			Dim dString As Dictionary(Of String, String) = New Dictionary(Of String, String)
			dString.Add("Topic", "0")
			dString.Add("TableOfContents", "1")
			dString.Add("Index", "2")
			dString.Add("Find", "3")
			dString.Add("AssociateIndex", "4")
			dString.Add("KeywordIndex", "5")
			dString.Add("TopicId", "6")

			Dim nPtr As Integer = 0
			For i As Integer = 0 To Me.tblLanguage3.Rows.Count - 1
				' A name that is missing from the map raises an exception that the Catch below
				' absorbs, which leaves that row and all later rows unchanged.
				nPtr = Convert.ToInt32(dString(Me.tblLanguage3.Item(Me.tblLanguage3.Columns.Item("HELP_NAVIGATOR").Index, i).Value.ToString))
				Dim cbCell As System.Windows.Forms.DataGridViewComboBoxCell = CType(Me.tblLanguage3.Rows.Item(i).Cells.Item(Me.tblLanguage3.Columns.Item("Nav").Index), System.Windows.Forms.DataGridViewComboBoxCell)
				Dim cbColumn As System.Windows.Forms.DataGridViewComboBoxColumn = CType(Me.tblLanguage3.Columns.Item("Nav"), System.Windows.Forms.DataGridViewComboBoxColumn)
				cbCell.Value = cbColumn.Items(nPtr)
				Me.tblLanguage3.UpdateCellValue(Me.tblLanguage3.Columns.Item("Nav").Index, i)
			Next i
			Me.tblLanguage3.Refresh()
		Catch
		End Try
	End Sub

	''' <summary>
	''' Works in the reverse direction of PopulateNavigatorCombo. It copies each Nav cell value into
	''' HELP_NAVIGATOR only where their string forms differ, so matching rows are not written.
	''' </summary>
	Private Sub PopulateNavigator()
		For i As Integer = 0 To Me.tblLanguage3.Rows.Count - 1
			If Me.tblLanguage3.Item(Me.tblLanguage3.Columns.Item("HELP_NAVIGATOR").Index, i).Value.ToString <> Me.tblLanguage3.Item(Me.tblLanguage3.Columns.Item("Nav").Index, i).Value.ToString Then
				Me.tblLanguage3.Item(Me.tblLanguage3.Columns.Item("HELP_NAVIGATOR").Index, i).Value = Me.tblLanguage3.Item(Me.tblLanguage3.Columns.Item("Nav").Index, i).Value
			End If
		Next i
	End Sub

	''' <summary>
	''' Reapplies the grid layout whenever another tab becomes active.
	''' </summary>
	Private Sub tcMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcMain.SelectedIndexChanged
		Me.SetTableLayout()
	End Sub

	''' <summary>
	''' A right click on column 8 opens a help-file picker. The chosen path is written into column 8
	''' of every selected row, which need not include the clicked row.
	''' </summary>
	Private Sub tblLanguage3_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles tblLanguage3.CellMouseClick
		If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.ColumnIndex = 8 Then
			Me.ofdLoad.Multiselect = False
			Me.ofdLoad.FileName = ""
			Me.ofdLoad.RestoreDirectory = False
			Me.ofdLoad.Title = Me.oLanguage.CT("Hilfedatei auswählen")
			Me.ofdLoad.Filter = Me.oLanguage.CT("Hilfedateien") & " (*.chm;*.col;*.htm;*.html)|*.chm;*.col;*.htm;*.html| " & Me.oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
			If Me.ofdLoad.ShowDialog() = Windows.Forms.DialogResult.OK Then
				For Each oCell As System.Windows.Forms.DataGridViewRow In Me.tblLanguage3.SelectedRows
					Me.tblLanguage3.Item(8, oCell.Index).Value = Me.ofdLoad.FileName
				Next oCell
				Me.tblLanguage3.Refresh()
			End If
		End If
	End Sub

	''' <summary>
	''' Acts only on right clicks on data rows; RowIndex -1 is the header. Columns 5, 6 and 7 hold
	''' font name, size and style, column 8 an alignment, and columns 9 and 10 a width,height pair.
	''' </summary>
	Private Sub tblLanguage4_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles tblLanguage4.CellMouseClick
		If e.RowIndex <> -1 Then
			If e.Button = Windows.Forms.MouseButtons.Right Then
				Select Case e.ColumnIndex
					Case 5
						' The font dialog starts from the clicked row's name, style and size,
						' which PopulateFont combines into a Font.
						Me.oFontDialog.Font = Me.PopulateFont(Me.tblLanguage4.Item(5, e.RowIndex).Value.ToString, Me.tblLanguage4.Item(7, e.RowIndex).Value.ToString, Me.tblLanguage4.Item(6, e.RowIndex).Value.ToString)
						If Me.oFontDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
							' With at most one selected row, the whole font is written. With two
							' or more, only the clicked column's property changes (here the name),
							' so the selected rows keep their other font settings.
							If Me.tblLanguage4.SelectedRows.Count < 2 Then
								For Each oCell As System.Windows.Forms.DataGridViewRow In Me.tblLanguage4.SelectedRows
									Me.tblLanguage4.Item(5, oCell.Index).Value = Me.oFontDialog.Font.Name
									' The style is stored in lower case; for example, Bold, Italic
									' becomes bold, italic.
									Me.tblLanguage4.Item(7, oCell.Index).Value = Me.oFontDialog.Font.Style.ToString.ToLower
									Me.tblLanguage4.Item(6, oCell.Index).Value = Me.oFontDialog.Font.Size
								Next oCell
							Else
								For Each oCell As System.Windows.Forms.DataGridViewRow In Me.tblLanguage4.SelectedRows
									Me.tblLanguage4.Item(5, oCell.Index).Value = Me.oFontDialog.Font.Name
								Next oCell
							End If
							Me.tblLanguage4.Refresh()
						End If
					Case 6
						Me.oFontDialog.Font = Me.PopulateFont(Me.tblLanguage4.Item(5, e.RowIndex).Value.ToString, Me.tblLanguage4.Item(7, e.RowIndex).Value.ToString, Me.tblLanguage4.Item(6, e.RowIndex).Value.ToString)
						If Me.oFontDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
							If Me.tblLanguage4.SelectedRows.Count < 2 Then
								For Each oCell As System.Windows.Forms.DataGridViewRow In Me.tblLanguage4.SelectedRows
									Me.tblLanguage4.Item(5, oCell.Index).Value = Me.oFontDialog.Font.Name
									Me.tblLanguage4.Item(7, oCell.Index).Value = Me.oFontDialog.Font.Style.ToString.ToLower
									Me.tblLanguage4.Item(6, oCell.Index).Value = Me.oFontDialog.Font.Size
								Next oCell
							Else
								For Each oCell As System.Windows.Forms.DataGridViewRow In Me.tblLanguage4.SelectedRows
									' With several rows selected, only the size is applied.
									Me.tblLanguage4.Item(6, oCell.Index).Value = Me.oFontDialog.Font.Size
								Next oCell
							End If
							Me.tblLanguage4.Refresh()
						End If
					Case 7
						Me.oFontDialog.Font = Me.PopulateFont(Me.tblLanguage4.Item(5, e.RowIndex).Value.ToString, Me.tblLanguage4.Item(7, e.RowIndex).Value.ToString, Me.tblLanguage4.Item(6, e.RowIndex).Value.ToString)
						If Me.oFontDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
							If Me.tblLanguage4.SelectedRows.Count < 2 Then
								For Each oCell As System.Windows.Forms.DataGridViewRow In Me.tblLanguage4.SelectedRows
									Me.tblLanguage4.Item(5, oCell.Index).Value = Me.oFontDialog.Font.Name
									Me.tblLanguage4.Item(7, oCell.Index).Value = Me.oFontDialog.Font.Style.ToString.ToLower
									Me.tblLanguage4.Item(6, oCell.Index).Value = Me.oFontDialog.Font.Size
								Next oCell
							Else
								For Each oCell As System.Windows.Forms.DataGridViewRow In Me.tblLanguage4.SelectedRows
									' With several rows selected, only the style is applied.
									Me.tblLanguage4.Item(7, oCell.Index).Value = Me.oFontDialog.Font.Style.ToString.ToLower
								Next oCell
							End If
							Me.tblLanguage4.Refresh()
						End If
					Case 8
						Dim sAlign As String = Me.tblLanguage4.Item(8, e.RowIndex).Value.ToString
						' A blank alignment cell is not edited, and a blank dialog result leaves
						' the cell unchanged.
						If Not String.IsNullOrWhiteSpace(sAlign) Then
							sAlign = New EditLanguageAlign(sAlign, Me.nStyle).ShowDialog()
							If Not String.IsNullOrWhiteSpace(sAlign) Then
								Me.tblLanguage4.Item(8, e.RowIndex).Value = sAlign
							End If
						End If
					Case 9
						Dim oSize As Size
						Try
							' The cell must hold two comma-separated integers; for example, 120,30
							' gives Width 120 and Height 30. Anything else ends the handler
							' without opening the dialog.
							oSize.Width = Convert.ToInt32(Me.tblLanguage4.Item(9, e.RowIndex).Value.ToString.Split(","c)(0))
							oSize.Height = Convert.ToInt32(Me.tblLanguage4.Item(9, e.RowIndex).Value.ToString.Split(","c)(1))
						Catch ex As Exception
							Exit Sub
						End Try
						oSize = New EditLanguagePos(False, oSize, Me.nStyle).ShowDialog()
						' A returned Height of 0 counts as no change, so the cell keeps its value.
						If oSize.Height <> 0 Then
							Me.tblLanguage4.Item(9, e.RowIndex).Value = oSize.Width.ToString & "," & oSize.Height.ToString
						End If
					Case 10
						Dim oSize As Size
						Try
							oSize.Width = Convert.ToInt32(Me.tblLanguage4.Item(10, e.RowIndex).Value.ToString.Split(","c)(0))
							oSize.Height = Convert.ToInt32(Me.tblLanguage4.Item(10, e.RowIndex).Value.ToString.Split(","c)(1))
						Catch
							Exit Sub
						End Try
						' Uses the same parsing and the same zero-height rule as column 9, but
						' opens EditLanguagePos with True instead of False.
						oSize = New EditLanguagePos(True, oSize, Me.nStyle).ShowDialog()
						If oSize.Height <> 0 Then
							Me.tblLanguage4.Item(10, e.RowIndex).Value = oSize.Width.ToString & "," & oSize.Height.ToString
						End If
				End Select
			End If
		End If
	End Sub

End Class
