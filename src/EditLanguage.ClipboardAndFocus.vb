' Builds fonts from style text and runs the language editor form's clipboard menus, sort and
' search refreshes, grid sizing and tooltip toggles, and a background spreadsheet import. An
' import starts when oImport raises Finish: the handler packs the connection, the selected
' language and the imported array into a Background value and passes it to bgwSpreadsheetImport.
' DoWork builds one SQL script and runs it against either LANGUAGE_REPLACEMENTS or LANGUAGES,
' depending on the array's shape. RunWorkerCompleted then reports an error or reloads the grid,
' clears bPopulate and disposes oImport. bPopulate is raised by the worker and lowered only in the
' completion handler.
Imports System.ComponentModel

Partial Public Class EditLanguage
    Inherits Form

    ''' <summary>
    ''' Spaces are stripped, then the style is compared exactly against lowercase, comma-joined
    ''' names in one fixed order. For example, "bold, italic" becomes "bold,italic" and maps to Bold
    ''' Or Italic. "Bold" or "italic,bold" matches no branch and returns Nothing, so callers must
    ''' handle a Nothing font. CSng parses the size with the current culture and throws on
    ''' non-numeric text.
    ''' </summary>
    Private Function PopulateFont(ByVal sFontName As String, ByVal sFontStyle As String, ByVal sFontSize As String) As Font
        Dim oFont As Font = Nothing
        sFontStyle = sFontStyle.Replace(" ", "")
        If sFontStyle = "regular" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Regular)
        ElseIf sFontStyle = "bold" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Bold)
        ElseIf sFontStyle = "italic" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Italic)
        ElseIf sFontStyle = "strikeout" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Strikeout)
        ElseIf sFontStyle = "underline" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Underline)
        ElseIf sFontStyle = "bold,italic" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Bold Or FontStyle.Italic)
        ElseIf sFontStyle = "bold,strikeout" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf sFontStyle = "bold,underline" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Bold Or FontStyle.Underline)
        ElseIf sFontStyle = "italic,strikeout" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Italic Or FontStyle.Strikeout)
        ElseIf sFontStyle = "italic,underline" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Italic Or FontStyle.Underline)
        ElseIf sFontStyle = "underline,strikeout" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Underline Or FontStyle.Strikeout)
        ElseIf sFontStyle = "bold,italic,strikeout" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout)
        ElseIf sFontStyle = "bold,italic,underline" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
        ElseIf sFontStyle = "bold,underline,strikeout" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout)
        ElseIf sFontStyle = "italic,underline,strikeout" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)
        ElseIf sFontStyle = "bold,italic,underline,strikeout" Then
            oFont = New Font(sFontName, CSng(sFontSize), FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)
        End If
        Return oFont
    End Function

    ''' <summary>
    ''' SelectAll makes Copy put the whole editor text on the clipboard, not just the user's
    ''' selection, and Refresh repaints the selection before copying.
    ''' </summary>
    Private Sub mnuCopy_Click(sender As Object, e As EventArgs) Handles mnuCopy.Click
        dfEditor.SelectAll()
        dfEditor.Refresh()
        dfEditor.Copy()
    End Sub
    Private Sub mnuPaste_Click(sender As Object, e As EventArgs) Handles mnuPaste.Click
        dfEditor.Paste()
    End Sub

    ''' <summary>
    ''' The menu items with suffix 2 act on dfEditor3, and the items with suffix 3 act on dfEditor2.
    ''' </summary>
    Private Sub mnuCopy2_Click(sender As Object, e As EventArgs) Handles mnuCopy2.Click
        dfEditor3.SelectAll()
        dfEditor3.Copy()
    End Sub
    Private Sub mnuPaste2_Click(sender As Object, e As EventArgs) Handles mnuPaste2.Click
        dfEditor3.Paste()
    End Sub
    Private Sub mnuCopy3_Click(sender As Object, e As EventArgs) Handles mnuCopy3.Click
        dfEditor2.SelectAll()
        dfEditor2.Copy()
    End Sub
    Private Sub mnuPaste3_Click(sender As Object, e As EventArgs) Handles mnuPaste3.Click
        dfEditor2.Paste()
    End Sub

    ''' <summary>
    ''' A Finish raised while the worker is still busy is ignored, with no message. The connection
    ''' is flagged for a transaction, and the language is read from the combo box here on the UI
    ''' thread before the work is handed over.
    ''' </summary>
    Private Sub oImport_Finish(sender As Object, e As EventArgs) Handles oImport.Finish
        If Not bgwSpreadsheetImport.IsBusy Then
            tBackground.tConnection = tConnection
            tBackground.tConnection.bTransaction = True
            tBackground.sLanguage = coLanguage.Text
            tBackground.asResult = oImport.ImportData
            bgwSpreadsheetImport.RunWorkerAsync(tBackground)
        End If
    End Sub

    ''' <summary>
    ''' The array is indexed as (field, record), and field 2 is the control key in both layouts. A
    ''' first dimension with upper bound 4 means replacement data, where field 4 is the replacement
    ''' text. Upper bound 5 means language texts, where field 4 is the text and field 5 is the
    ''' tooltip. Any other shape shows the no-data message. A Nothing array makes GetLength throw,
    ''' and that exception reaches RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub bgwSpreadsheetImport_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgwSpreadsheetImport.DoWork
        Dim tBackground As Background = CType(e.Argument, Background)
        Dim asAry(,) As String = tBackground.asResult
        ' For example, an array declared As String(5, n) has GetLength(0) = 6, which selects Case
        ' 5.
        Select Case asAry.GetLength(0) - 1
            Case 4
                Dim sSQL As New Text.StringBuilder
                ' Raised for the whole import and lowered in RunWorkerCompleted, whether or not
                ' the import failed.
                bPopulate = True
                Using dbLanguageTransfer As New Database(tBackground.tConnection)
                    dbLanguageTransfer.DataTableName = "LANGUAGE_REPLACEMENTS"
                    Dim adRep As New Dictionary(Of String, String)
                    ' The grid is read through Invoke so the access runs on the UI thread. For
                    ' each column-3 value whose default-encoding MD5 hex differs from
                    ' GetMD5HashHex, the map links the first hash to the second. A duplicate key
                    ' makes Add throw, and a Nothing cell makes ToString throw; both are
                    ' swallowed, so that row is skipped.
                    Me.Invoke(New MethodInvoker(Sub()
                    For I As Integer = 0 To tblLanguage2.Rows.Count - 1
                        Try
                            Dim sTemp As String = tblLanguage2.Rows(I).Cells(3).Value.ToString
                            If Crypt.GetMD5HashHexDefaultEncoding(sTemp) <> Crypt.GetMD5HashHex(sTemp) Then
                                adRep.Add(Crypt.GetMD5HashHexDefaultEncoding(sTemp), Crypt.GetMD5HashHex(sTemp))
                            End If
                        Catch
                        End Try
                    Next
                    End Sub))
                    ' Each record adds one UPDATE statement to the script. A "|" in a value
                    ' becomes a line break, and single quotes are doubled so values stay inside
                    ' the SQL literals. A record that throws is skipped, and the rest still run.
                    For I As Integer = 0 To asAry.GetLength(1) - 1
                        Try
                            sSQL.AppendLine(dbLanguageTransfer.Update("REPLACEMENT", "'" & asAry(4, I).Replace("|", Environment.NewLine).Replace("'", "''") & "'", "", "WHERE CONTROL ='" & Replace(asAry(2, I), "'", "''") & "' AND LANGUAGE = '" & Replace(tBackground.sLanguage, "'", "''") & "';"))
                            ' When the key appears in the hash map, the same replacement is also
                            ' written under the mapped alternate control key.
                            If adRep.ContainsKey(asAry(2, I)) Then
                                sSQL.AppendLine(dbLanguageTransfer.Update("REPLACEMENT", "'" & asAry(4, I).Replace("|", Environment.NewLine).Replace("'", "''") & "'", "", "WHERE CONTROL ='" & Replace(adRep(asAry(2, I)), "'", "''") & "' AND LANGUAGE = '" & Replace(tBackground.sLanguage, "'", "''") & "';"))
                            End If
                        Catch
                        End Try
                    Next
                    ' All collected statements run as a single script, so the import costs one
                    ' call instead of one round trip per record.
                    dbLanguageTransfer.UpdateDatabaseScriptFast2(sSQL.ToString)
                    ' Because & binds looser than -, the row count minus one is computed before
                    ' concatenation; a grid with 11 rows shows 10.
                    MessageBox.Show(dbLanguageTransfer.GetLastRows.ToString & " " & oLanguage.CT("Einträge von") & " " & tblLanguage2.Rows.Count - 1 & " " & oLanguage.CT("aktualisiert!"), oLanguage.CT("Datenimport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Using
            ' Writes the text and tooltip columns in a single statement per record, using the same
            ' quoting and line-break rules as the replacement branch.
            Case 5
                Dim sSQL As New Text.StringBuilder
                bPopulate = True
                Using dbLanguageTransfer As New Database(tBackground.tConnection)
                    dbLanguageTransfer.DataTableName = "LANGUAGES"
                    For I As Integer = 0 To asAry.GetLength(1) - 1
                        Try
                            sSQL.AppendLine(dbLanguageTransfer.Update("TEXT,TOOL_TIP_TEXT", "'" & asAry(4, I).Replace("|", Environment.NewLine).Replace("'", "''") & "','" & asAry(5, I).Replace("|", Environment.NewLine).Replace("'", "''") & "'", "", "WHERE CONTROL ='" & Replace(asAry(2, I), "'", "''") & "' AND LANGUAGE = '" & Replace(tBackground.sLanguage, "'", "''") & "';"))
                        Catch
                        End Try
                    Next
                    dbLanguageTransfer.UpdateDatabaseScriptFast2(sSQL.ToString)
                    MessageBox.Show(dbLanguageTransfer.GetLastRows.ToString & " " & oLanguage.CT("Einträge von") & " " & tblLanguage.Rows.Count & " " & oLanguage.CT("aktualisiert!"), oLanguage.CT("Datenimport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Using
            Case Else
                MessageBox.Show(oLanguage.CT("Keine importierbaren Daten gefunden!"), oLanguage.CT("Datenimport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Runs after DoWork; any exception DoWork did not swallow arrives in e.Error. On success the
    ''' grid is reloaded with an empty search and a third argument of 0. The progress bar is hidden
    ''' and the importer disposed in both outcomes.
    ''' </summary>
    Private Sub bgwSpreadsheetImport_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgwSpreadsheetImport.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, oLanguage.CT("Datenimport"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            PopulateLanguage(coLanguage.Text, "", 0)
        End If
        bPopulate = False
        prbStat.Visible = False
        oImport?.Dispose()
    End Sub

    ''' <summary>
    ''' oImport may be Nothing if no import was ever opened, hence the null-conditional call.
    ''' </summary>
    Private Sub EditLanguage_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.FormClosing
        oImport?.Dispose()
    End Sub

    ''' <summary>
    ''' The three sort items pass 1, 2 and 0 as PopulateLanguage's third argument and keep the
    ''' trimmed search text, so the current filter stays applied and only that argument changes.
    ''' </summary>
    Private Sub mnuSortUpdate_Click(sender As Object, e As EventArgs) Handles mnuSortUpdate.Click
        PopulateLanguage(sActualLanguage, dfSearch.Text.Trim, 1)
    End Sub

    Private Sub mnuSortAdd_Click(sender As Object, e As EventArgs) Handles mnuSortAdd.Click
        PopulateLanguage(sActualLanguage, dfSearch.Text.Trim, 2)
    End Sub

    Private Sub mnuSortId_Click(sender As Object, e As EventArgs) Handles mnuSortId.Click
        PopulateLanguage(sActualLanguage, dfSearch.Text.Trim, 0)
    End Sub

    ''' <summary>
    ''' Enter reruns the search with the third argument set to 0, the same value the Id sort item
    ''' passes.
    ''' </summary>
    Private Sub dfSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles dfSearch.KeyUp
        If e.KeyCode = Keys.Enter Then
            PopulateLanguage(sActualLanguage, dfSearch.Text.Trim, 0)
        End If
    End Sub

    ''' <summary>
    ''' When checked, all four grids keep their current column widths (None); when unchecked,
    ''' columns stretch to fill each grid's width (Fill).
    ''' </summary>
    Private Sub mnuOverrideAutoSize_Click(sender As Object, e As EventArgs) Handles mnuOverrideAutoSize.Click
        If mnuOverrideAutoSize.Checked = True Then
            tblLanguage.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            tblLanguage2.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            tblLanguage3.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            tblLanguage4.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        Else
            tblLanguage.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            tblLanguage2.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            tblLanguage3.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            tblLanguage4.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End If
    End Sub

    ''' <summary>
    ''' Cell tooltips are shown only while the grid has focus and are turned off again in LostFocus.
    ''' </summary>
    Private Sub tblLanguage_GotFocus(sender As Object, e As EventArgs) Handles tblLanguage.GotFocus
        tblLanguage.ShowCellToolTips = True
    End Sub

    Private Sub tblLanguage_LostFocus(sender As Object, e As EventArgs) Handles tblLanguage.LostFocus
        tblLanguage.ShowCellToolTips = False
    End Sub

    Private Sub tblLanguage2_GotFocus(sender As Object, e As EventArgs) Handles tblLanguage2.GotFocus
        tblLanguage2.ShowCellToolTips = True
    End Sub

    Private Sub tblLanguage2_LostFocus(sender As Object, e As EventArgs) Handles tblLanguage2.LostFocus
        tblLanguage2.ShowCellToolTips = False
    End Sub

    Private Sub tblLanguage3_GotFocus(sender As Object, e As EventArgs) Handles tblLanguage3.GotFocus
        tblLanguage3.ShowCellToolTips = True
    End Sub

    Private Sub tblLanguage3_LostFocus(sender As Object, e As EventArgs) Handles tblLanguage3.LostFocus
        tblLanguage3.ShowCellToolTips = False
    End Sub

    Private Sub tblLanguage4_GotFocus(sender As Object, e As EventArgs) Handles tblLanguage4.GotFocus
        tblLanguage4.ShowCellToolTips = True
    End Sub

    Private Sub tblLanguage4_LostFocus(sender As Object, e As EventArgs) Handles tblLanguage4.LostFocus
        tblLanguage4.ShowCellToolTips = False
    End Sub

    ''' <summary>
    ''' Releases the database objects, the language object and the importer when the form is
    ''' disposed; each call tolerates a member that is Nothing.
    ''' </summary>
    Private Sub EditLanguage_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        dbLanguage?.Dispose()
        dbLanguage1?.Dispose()
        dbLanguage2?.Dispose()
        dbLanguage3?.Dispose()
        dbLanguage4?.Dispose()
        dbLanguageSettings?.Dispose()
        oLanguage?.Dispose()
        oImport?.Dispose()
    End Sub

    ''' <summary>
    ''' Being a structure, a Background value passed to RunWorkerAsync is boxed as a copy, so DoWork
    ''' reads its own snapshot of the connection, language and array.
    ''' </summary>
    Private Structure Background
        Public tConnection As DB_Connection
        Public sText As String
        Public sLanguage As String
        Public asResult(,) As String
    End Structure
End Class
