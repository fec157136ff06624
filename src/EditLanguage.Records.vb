' Edits the stored interface translations for each language. SetTableLayout configures four grids:
' text and tips, replacements, help and fonts/geometry. ChangeSettings and SaveSettings move one
' language's culture ID, culture group and text direction between LANGUAGE_SETTINGS and the form.
' New, save, delete and export actions change the language database and then refill coLanguage and
' reload the grids through PopulateLanguage. sActualLanguage is the language new entries are
' copied from and the one replacement rows are saved under. sActualGroup carries the culture group
' from ChangeSettings or the culture picker into SaveSettings.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports SevenZip
Imports System

#If Config <> "Lite" Then
Imports System.Data.OleDb

#End If
Partial Public Class EditLanguage
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fixes visibility, editability, sorting and localized headers by column index on all four
    ''' grids, then fills the navigator combo. The tabs map in order: tab 0 is tblLanguage, tab 1 is
    ''' tblLanguage2, and so on. Only the grid on the selected tab gets its ID column narrowed to 32
    ''' pixels. Any exception, such as a grid with fewer columns than indexed here, silently ends
    ''' the remaining layout.
    ''' </summary>
    Private Sub SetTableLayout()
        Try
            If tcMain.SelectedIndex = 0 Then
                tblLanguage.Columns(0).Width = 32
            End If

            ' Columns 1 and 2 stay hidden. Only columns 4 and 5 are editable, matching the TEXT
            ' and TOOL_TIP_TEXT values pbSave_Click reads from positions 4 and 5 of each data row.
            tblLanguage.Columns(0).Visible = True
            tblLanguage.Columns(1).Visible = False
            tblLanguage.Columns(2).Visible = False
            tblLanguage.Columns(3).Visible = True
            tblLanguage.Columns(4).Visible = True
            tblLanguage.Columns(5).Visible = True

            tblLanguage.Columns(0).ReadOnly = True
            tblLanguage.Columns(1).ReadOnly = True
            tblLanguage.Columns(2).ReadOnly = True
            tblLanguage.Columns(3).ReadOnly = True
            tblLanguage.Columns(4).ReadOnly = False
            tblLanguage.Columns(5).ReadOnly = False

            ' Sorting is disabled on every column because pbSave_Click pairs grid and data rows by
            ' index, and a user sort would break that pairing.
            tblLanguage.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

            tblLanguage.Columns(0).HeaderText = oLanguage.CT("ID")
            tblLanguage.Columns(3).HeaderText = oLanguage.CT("Element")
            tblLanguage.Columns(4).HeaderText = oLanguage.CT("Text")
            tblLanguage.Columns(5).HeaderText = oLanguage.CT("Tip")

            If tcMain.SelectedIndex = 1 Then
                tblLanguage2.Columns(0).Width = 32
            End If

            ' Only columns 3 and 4 are editable here, matching the CONTROL_TEXT and REPLACEMENT
            ' values pbSave_Click reads from positions 3 and 4.
            tblLanguage2.Columns(0).Visible = True
            tblLanguage2.Columns(1).Visible = False
            tblLanguage2.Columns(2).Visible = False

            tblLanguage2.Columns(3).Visible = True
            tblLanguage2.Columns(4).Visible = True

            tblLanguage2.Columns(0).ReadOnly = True
            tblLanguage2.Columns(1).ReadOnly = True
            tblLanguage2.Columns(2).ReadOnly = True

            tblLanguage2.Columns(3).ReadOnly = False
            tblLanguage2.Columns(4).ReadOnly = False

            tblLanguage2.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage2.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage2.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage2.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage2.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable

            tblLanguage2.Columns(0).HeaderText = oLanguage.CT("ID")
            tblLanguage2.Columns(3).HeaderText = oLanguage.CT("Element")
            tblLanguage2.Columns(4).HeaderText = oLanguage.CT("Text")

            ' In this grid the ID sits in column 1, so that column is the one narrowed, while
            ' column 0 stays visible and editable.
            If tcMain.SelectedIndex = 2 Then
                tblLanguage3.Columns(1).Width = 32
            End If

            tblLanguage3.Columns(0).Visible = True
            tblLanguage3.Columns(1).Visible = True
            tblLanguage3.Columns(2).Visible = False
            tblLanguage3.Columns(3).Visible = False
            tblLanguage3.Columns(4).Visible = True
            tblLanguage3.Columns(5).Visible = True
            tblLanguage3.Columns(6).Visible = False
            tblLanguage3.Columns(7).Visible = True
            tblLanguage3.Columns(8).Visible = True
            tblLanguage3.Columns(9).Visible = False
            tblLanguage3.Columns(10).Visible = True

            tblLanguage3.Columns(0).ReadOnly = False
            tblLanguage3.Columns(1).ReadOnly = True
            tblLanguage3.Columns(2).ReadOnly = True
            tblLanguage3.Columns(3).ReadOnly = True
            tblLanguage3.Columns(4).ReadOnly = True
            tblLanguage3.Columns(5).ReadOnly = True
            tblLanguage3.Columns(6).ReadOnly = False
            tblLanguage3.Columns(7).ReadOnly = False
            tblLanguage3.Columns(8).ReadOnly = False
            tblLanguage3.Columns(9).ReadOnly = False
            tblLanguage3.Columns(10).ReadOnly = False

            tblLanguage3.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage3.Columns(10).SortMode = DataGridViewColumnSortMode.NotSortable

            tblLanguage3.Columns(1).HeaderText = oLanguage.CT("ID")
            tblLanguage3.Columns(4).HeaderText = oLanguage.CT("Element")
            tblLanguage3.Columns(5).HeaderText = oLanguage.CT("Text")
            tblLanguage3.Columns(7).HeaderText = oLanguage.CT("Hilfe")
            tblLanguage3.Columns(8).HeaderText = oLanguage.CT("URL")
            tblLanguage3.Columns(9).HeaderText = oLanguage.CT("Navigator")
            tblLanguage3.Columns(10).HeaderText = oLanguage.CT("Schlüssel")

            If tcMain.SelectedIndex = 3 Then
                tblLanguage4.Columns(0).Width = 32
            End If

            ' Every column of the font/geometry grid is read-only here, although pbSave_Click
            ' still writes back any rows whose RowState is Modified.
            tblLanguage4.Columns(0).Visible = True
            tblLanguage4.Columns(1).Visible = False
            tblLanguage4.Columns(2).Visible = False
            tblLanguage4.Columns(3).Visible = True
            tblLanguage4.Columns(4).Visible = True
            tblLanguage4.Columns(5).Visible = True
            tblLanguage4.Columns(6).Visible = True
            tblLanguage4.Columns(7).Visible = True
            tblLanguage4.Columns(8).Visible = True
            tblLanguage4.Columns(9).Visible = True
            tblLanguage4.Columns(10).Visible = True

            tblLanguage4.Columns(0).ReadOnly = True
            tblLanguage4.Columns(1).ReadOnly = True
            tblLanguage4.Columns(2).ReadOnly = True
            tblLanguage4.Columns(3).ReadOnly = True
            tblLanguage4.Columns(4).ReadOnly = True
            tblLanguage4.Columns(5).ReadOnly = True
            tblLanguage4.Columns(6).ReadOnly = True
            tblLanguage4.Columns(7).ReadOnly = True
            tblLanguage4.Columns(8).ReadOnly = True
            tblLanguage4.Columns(9).ReadOnly = True
            tblLanguage4.Columns(10).ReadOnly = True

            tblLanguage4.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable
            tblLanguage4.Columns(10).SortMode = DataGridViewColumnSortMode.NotSortable

            tblLanguage4.Columns(0).HeaderText = oLanguage.CT("ID")
            tblLanguage4.Columns(3).HeaderText = oLanguage.CT("Element")
            tblLanguage4.Columns(4).HeaderText = oLanguage.CT("Text")
            tblLanguage4.Columns(5).HeaderText = oLanguage.CT("Font Name")
            tblLanguage4.Columns(6).HeaderText = oLanguage.CT("Font Size")
            tblLanguage4.Columns(7).HeaderText = oLanguage.CT("Font Style")
            tblLanguage4.Columns(8).HeaderText = oLanguage.CT("Text Align")
            tblLanguage4.Columns(9).HeaderText = oLanguage.CT("Drawing Point")
            tblLanguage4.Columns(10).HeaderText = oLanguage.CT("Drawing Size")

            PopulateNavigatorCombo()

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Loads the first LANGUAGE_SETTINGS row, by ROWID, for the given language into the culture
    ''' fields, sActualGroup and the right-to-left box. When no row matches, the form keeps its
    ''' previous values. Single quotes in the name are doubled so that a name like O'Brien still
    ''' forms a valid literal.
    ''' </summary>
    Private Sub ChangeSettings(ByVal sLanguage As String)

        dbLanguageSettings.DataTableName = "LANGUAGE_SETTINGS"

        dbLanguageSettings.SqlDataSet("SELECT CULTURE_ID, CULTURE_GROUP_ID, FONT_DIRECTION FROM LANGUAGE_SETTINGS WHERE [LANGUAGE] ='" & sLanguage.Replace("'", "''") & "' ORDER BY ROWID")
        If dbLanguageSettings.DataRowCount > 0 Then
            Dim sT() As String = Nothing
            dbLanguageSettings.GetDataRow(sT, 0)
            ' The null-conditional index guards against GetDataRow leaving sT as Nothing, but it
            ' does not guard against a row with fewer than three values.
            dfCCultureID.Text = sT?(0)
            sActualGroup = sT?(1)
            ' Only the exact lowercase value "righttoleft" checks the box. Any other stored value,
            ' including an empty one, means left-to-right.
            If sT?(2) = "righttoleft" Then
                cbRightToLeft.Checked = True
            Else
                cbRightToLeft.Checked = False
            End If

            dfCCulture.Text = GetCultureName(sT?(0))
        End If


    End Sub

    ''' <summary>
    ''' Writes culture ID, culture group and text direction for every row matching the language. An
    ''' unchecked right-to-left box stores an empty direction, mirroring how ChangeSettings reads it
    ''' back. If sActualGroup is Nothing, the Replace call throws and the catch silently skips the
    ''' whole save.
    ''' </summary>
    Private Sub SaveSettings(ByVal sLanguage As String)
        Try
            Dim sFontDirection As String
            Dim sValues As String
            Dim sColumns As String = "CULTURE_ID, CULTURE_GROUP_ID, FONT_DIRECTION"
            sFontDirection = ""
            If cbRightToLeft.Checked Then
                sFontDirection = "righttoleft"
            End If

            sValues = "'" & dfCCultureID.Text.Replace("'", "''") & "','" & sActualGroup.Replace("'", "''") & "','" & sFontDirection & "'"

            dbLanguage.Update(sColumns, sValues, "", "WHERE LANGUAGE = '" & sLanguage.Replace("'", "''") & "'", False)
        Catch
        End Try
    End Sub

    Private Sub pbClose_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    ''' <summary>
    ''' Has two entry paths. If none of the three database files (.db3, .mdb, .accdb) exists in the
    ''' base directory, the handler offers to create one, and Cancel leaves it immediately.
    ''' Otherwise it checks whether the typed name is an existing language. Both paths then write
    ''' default settings for the new language and copy every LANGUAGES and LANGUAGE_REPLACEMENTS row
    ''' of sActualLanguage under the new name.
    ''' </summary>
    Private Sub pbNew_Click(sender As Object, e As EventArgs) Handles pbNew.Click
        If Not ExistFile(Path.Combine(GetBaseDirectory, "Language.db3")) AndAlso Not ExistFile(Path.Combine(GetBaseDirectory, "Language.mdb")) AndAlso Not ExistFile(Path.Combine(GetBaseDirectory, "Language.accdb")) Then
            If MessageBox.Show(oLanguage.CT("Sprachdatei erstellen?"), _
                oLanguage.CT("Sprachdatei"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                oLanguage.CreateLanguageDatabase()

                Application.DoEvents()
                ' The connection is reopened and every Database object is rebuilt on it, so later
                ' queries in this handler run against the freshly created file.
                InitConnection()

                dbLanguage = New Database(tConnection, "")
                dbLanguage1 = New Database(tConnection, "")
                dbLanguage2 = New Database(tConnection, "")
                dbLanguage3 = New Database(tConnection, "")
                dbLanguage4 = New Database(tConnection, "")

                dbLanguageSettings = New Database(tConnection, "LANGUAGE_SETTINGS")

                mnuCreateLanguageDat.Visible = True
                mnuRepairLanguageDat.Visible = False
            Else
                Exit Sub
            End If
        Else

            Dim bExist As Boolean = False
            ' This is an exact, case-sensitive match against the listed languages. "english" does
            ' not match an item "English" and would therefore open the culture picker.
            For Each sL As String In coLanguage.Items
                If sL = coLanguage.Text Then
                    bExist = True
                    Exit For
                End If
            Next

            ' The culture picker opens for a blank name or for a name not yet listed. A typed but
            ' unlisted name is kept as the language name, and the culture's native name is used
            ' only when the box was empty.
            If String.IsNullOrWhiteSpace(coLanguage.Text) OrElse Not bExist Then
                Dim oSelectCulture As New SearchCulture(nStyle)
                Dim tCulture As SearchCulture.CULTURE = oSelectCulture.ShowDialog()
                cbRightToLeft.Checked = tCulture.bRightToLeft
                dfCCultureID.Text = tCulture.sId
                If String.IsNullOrWhiteSpace(coLanguage.Text) Then
                    coLanguage.Text = tCulture.sNativeName
                End If
                dfCCulture.Text = tCulture.sNativeName
                sActualGroup = tCulture.sIdGroup
                Refresh()
            End If
        End If

        Try
            Dim oLanguageSettings As New Language.Languages
            oLanguageSettings.sFontDirection = ""
            oLanguageSettings.sText = ""
            oLanguageSettings.sDrawingPoint = ""
            oLanguageSettings.sDrawingSize = ""

            oLanguageSettings.sFontSize = ""
            oLanguageSettings.sFontStyle = ""
            oLanguageSettings.sFontName = ""

            oLanguageSettings.sColumnHeaderTexts = ""
            oLanguageSettings.sToolTipText = ""
            oLanguageSettings.sTextAlign = ""

            oLanguageSettings.sColomnStyles = ""
            oLanguageSettings.sColumnDefaults = ""
            oLanguageSettings.sColumnHeaderTexts = ""
            oLanguageSettings.sColumnMappingNames = ""
            oLanguageSettings.sColumnsReadOnly = ""
            oLanguageSettings.sColumnWidths = ""
            oLanguageSettings.sRowAlternatingColor = ""
            oLanguageSettings.asSubText = Nothing

            oLanguageSettings.sActualLanguage = coLanguage.Text.Trim()
            oLanguageSettings.sFontName = "Microsoft Sans Serif"
            ' Builds the default font size with the installed UI culture's decimal separator,
            ' giving "8,25" under a comma culture and "8.25" under a dot culture.
            oLanguageSettings.sFontSize = "8" & CultureInfo.InstalledUICulture.NumberFormat.NumberDecimalSeparator & "25"
            oLanguageSettings.sFontStyle = "regular"
            oLanguageSettings.sFontDirection = ""
            oLanguageSettings.bShowHelp = False
            oLanguageSettings.sHelpString = ""
            oLanguageSettings.sHelpNamespace = ""
            oLanguageSettings.sHelpNavigator = ""
            oLanguageSettings.sHelpKeyword = ""

            ' The settings are written before the rows are copied, and SaveSettings then stores
            ' the culture chosen above for the new language name.
            oLanguage.WriteLanguageSettings(oLanguageSettings)

            SaveSettings(oLanguageSettings.sActualLanguage)

            ' First tries SQLite's INSERT OR IGNORE to copy every row of the current language
            ' under the new name. Only when ExecuteSql returns a non-blank string does it run a
            ' plain INSERT with bracketed identifiers, the form other engines accept.
            If Not String.IsNullOrWhiteSpace(dbLanguage.ExecuteSql("INSERT OR IGNORE INTO LANGUAGES SELECT '" & oLanguageSettings.sActualLanguage.Replace("'", "''") & "',CONTROL, CONTROL_NAME, TEXT, TEXT_ALIGN, TOOL_TIP_TEXT, FONT_NAME, FONT_SIZE, FONT_STYLE, DRAWING_POINT, DRAWING_SIZE, SHOW_HELP, HELP_STRING, HELP_NAMESPACE, HELP_NAVIGATOR, HELP_KEYWORD " & dbLanguage.GetInsertLogString() & " FROM LANGUAGES WHERE LANGUAGE = '" & sActualLanguage.Replace("'", "''") & "' ORDER BY ROWID")) Then
                dbLanguage.ExecuteSql("INSERT INTO LANGUAGES SELECT '" & oLanguageSettings.sActualLanguage.Replace("'", "''") & "'  AS [LANGUAGE], [CONTROL], CONTROL_NAME, [TEXT], TEXT_ALIGN, TOOL_TIP_TEXT, FONT_NAME, FONT_SIZE, FONT_STYLE, DRAWING_POINT, DRAWING_SIZE, SHOW_HELP, HELP_STRING, HELP_NAMESPACE, HELP_NAVIGATOR, HELP_KEYWORD " & dbLanguage.GetInsertLogString() & " FROM LANGUAGES WHERE [LANGUAGE] = '" & sActualLanguage.Replace("'", "''") & "' ORDER BY ROWID")
            End If
            ' Repeats the same two-step copy for the replacement rows, again taking
            ' sActualLanguage as the source.
            If Not String.IsNullOrWhiteSpace(dbLanguage2.ExecuteSql("INSERT OR IGNORE INTO LANGUAGE_REPLACEMENTS SELECT '" & oLanguageSettings.sActualLanguage.Replace("'", "''") & "' , CONTROL, CONTROL_TEXT, REPLACEMENT " & dbLanguage.GetInsertLogString() & " FROM LANGUAGE_REPLACEMENTS WHERE LANGUAGE = '" & sActualLanguage.Replace("'", "''") & "' ORDER BY ROWID")) Then
                dbLanguage2.ExecuteSql("INSERT INTO LANGUAGE_REPLACEMENTS SELECT '" & oLanguageSettings.sActualLanguage.Replace("'", "''") & "' AS [LANGUAGE], [CONTROL], CONTROL_TEXT, REPLACEMENT " & dbLanguage.GetInsertLogString() & " FROM LANGUAGE_REPLACEMENTS WHERE [LANGUAGE] = '" & sActualLanguage.Replace("'", "''") & "' ORDER BY ROWID")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, oLanguage.CT("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

        ' Refills the combo from the database. The first listed language is selected, not
        ' necessarily the new one. With an empty list, the exception is swallowed and the text
        ' stays unchanged.
        coLanguage.Items.Clear()
        For Each sT As String In oLanguage.GetLanguages
            coLanguage.Items.Add(sT)
        Next

        Try
            coLanguage.Text = coLanguage.Items(0).ToString
        Catch ex As Exception
        End Try

        PopulateLanguage(coLanguage.Text, "", 0)

    End Sub

    ''' <summary>
    ''' After confirmation, writes back the edited rows of each grid's data table in turn. Each
    ''' table has its own try block, so an error shows a message, stops only that table's loop and
    ''' lets the next table proceed. bPopulate is set to True for the whole save and cleared after
    ''' the reload.
    ''' </summary>
    Private Sub pbSave_Click(sender As Object, e As EventArgs) Handles pbSave.Click

        If MessageBox.Show(oLanguage.CT("Änderungen speichern?"), "", _
            MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
            bPopulate = True
            PopulateNavigator()

            Try'Table1
                ' Data rows are visited by index and only rows marked Modified are written, so
                ' added or deleted rows in this table are not saved. sT(0) is the row ID used
                ' unquoted in the WHERE clause.
                For i = 0 To dbLanguage1.DataRowCount - 1
                    If dbLanguage1.GetDataSet.Tables("LANGUAGES").Rows(i).RowState = DataRowState.Modified Then

                        Dim sT() As String = Nothing
                        dbLanguage1.GetDataRow(sT, i)

                        Dim sColumns As String = "[TEXT], TOOL_TIP_TEXT"
                        ' A null TEXT or tip value makes Replace throw, which aborts the rest of
                        ' this table's loop.
                        Dim sValues As String = "'" & sT(4).Replace("'", "''") & "','" & sT(5).Replace("'", "''") & "'"

                        dbLanguage1.Update(sColumns, sValues, "", "WHERE ROWID = " & sT(0), False)

                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, oLanguage.CT("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try

            Try'Table2
                For i = 0 To dbLanguage2.DataRowCount - 1
                    ' Replacement rows are saved when Modified or Added, through UpdateInsert.
                    If dbLanguage2.GetDataSet.Tables("LANGUAGE_REPLACEMENTS").Rows(i).RowState = DataRowState.Modified Or dbLanguage2.GetDataSet.Tables("LANGUAGE_REPLACEMENTS").Rows(i).RowState = DataRowState.Added Then


                        Dim sT() As String = Nothing
                        dbLanguage2.GetDataRow(sT, i)

                        Dim sColumns As String = " [LANGUAGE], CONTROL, CONTROL_TEXT, REPLACEMENT"
                        ' CONTROL is stored as the MD5 hex of the control text, so editing
                        ' CONTROL_TEXT also changes the key the row is saved under. Rows are
                        ' always saved for sActualLanguage, not for the combo text.
                        Dim sValues As String = "'" & sActualLanguage.Replace("'", "''") & "','" & GetMD5HashHex(sT(3)) & "','" & sT(3).Replace("'", "''") & "','" & sT(4).Replace("'", "''") & "'"
                        dbLanguage2.UpdateInsert(sColumns, sValues, "", "WHERE ROWID = " & sT(0), False)

                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, oLanguage.CT("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try

            Try'Table3
                For i = 0 To dbLanguage3.DataRowCount - 1
                    If dbLanguage3.GetDataSet.Tables("LANGUAGES").Rows(i).RowState = DataRowState.Modified Then

                        ' The value chosen in the Nav column is copied into the HELP_NAVIGATOR
                        ' cell before the row is read. Without this, the stored navigator would
                        ' not reflect the choice.
                        tblLanguage3.Item(tblLanguage3.Columns("HELP_NAVIGATOR").Index, i).Value = tblLanguage3.Item(tblLanguage3.Columns("Nav").Index, i).Value

                        Dim sT() As String = Nothing
                        dbLanguage3.GetDataRow(sT, i)

                        Dim sColumns As String = "SHOW_HELP, HELP_STRING, HELP_NAMESPACE, HELP_NAVIGATOR, HELP_KEYWORD"
                        Dim sValues As String = "'" & sT(5).Replace("'", "''") & "','" & sT(6).Replace("'", "''") & "','" & sT(7).Replace("'", "''") & "','" & sT(8).Replace("'", "''") & "','" & sT(9).Replace("'", "''") & "'"

                        dbLanguage3.Update(sColumns, sValues, "", "WHERE ROWID = " & sT(0).ToString, False)

                    End If

                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, oLanguage.CT("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try

            Try
                For i = 0 To dbLanguage4.DataRowCount - 1
                    If dbLanguage4.GetDataSet.Tables("LANGUAGES").Rows(i).RowState = DataRowState.Modified Then

                        Dim sT() As String = Nothing
                        dbLanguage4.GetDataRow(sT, i)

                        Dim sColumns As String = "FONT_NAME, FONT_SIZE, FONT_STYLE, TEXT_ALIGN, DRAWING_POINT, DRAWING_SIZE"
                        ' FONT_SIZE is written unquoted as a number. Any comma becomes a dot, so a
                        ' size entered as 8,25 reaches SQL as 8.25 regardless of the UI culture.
                        Dim sValues As String = "'" & sT(5) & "'," & sT(6).Replace(",", ".") & ",'" & sT(7) & "','" & sT(8) & "','" & sT(9) & "','" & sT(10) & "'"

                        dbLanguage4.Update(sColumns, sValues, "", "WHERE ROWID = " & sT(0), False)

                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, oLanguage.CT("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try

            ' Settings are saved for the language shown in the combo, and the grids are then
            ' reloaded from the database.
            SaveSettings(coLanguage.Text)

            PopulateLanguage(coLanguage.Text, "", 0)


            bPopulate = False

            dbLanguage.DataTableName = "LANGUAGE_SETTINGS"
            ' Shows the culture name of the default language in the status bar. If no settings row
            ' exists, the catch leaves the label unchanged.
            dbLanguageSettings.SqlDataSet("SELECT CULTURE_ID, CULTURE_GROUP_ID, FONT_DIRECTION FROM LANGUAGE_SETTINGS WHERE [LANGUAGE] ='" & oLanguage.GetDefaultLanguage().Replace("'", "''") & "' ORDER BY ROWID")
            Try
                Dim sT() As String = Nothing
                dbLanguageSettings.GetDataRow(sT, 0)
                lbStat2.Text = GetCultureName(sT(0))
            Catch
            End Try
            dfSearch.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Refuses to delete when the combo holds only one language. Otherwise it asks for
    ''' confirmation, with Cancel as the default button. On OK, it removes the language's rows from
    ''' all five language tables and resets users assigned to it to an empty language instead of
    ''' deleting them.
    ''' </summary>
    Private Sub pbDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbDelete.Click
        If coLanguage.Items.Count = 1 Then
            MessageBox.Show(oLanguage.CT("Letzte verfügbare Sprache kann nicht gelöscht werden!"), _
                oLanguage.CT("Sprache löschen"), MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            If MessageBox.Show(oLanguage.CT("Ausgewählte Sprache löschen?"), oLanguage.CT("Sprache löschen"), _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then

                Dim sLanguage As String = coLanguage.Text

                dbLanguage.ExecuteSql("DELETE FROM LANGUAGES WHERE LANGUAGE = '" & sLanguage.Replace("'", "''") & "'")
                dbLanguage.ExecuteSql("DELETE FROM LANGUAGE_REPLACEMENTS WHERE LANGUAGE = '" & sLanguage.Replace("'", "''") & "'")
                dbLanguage.ExecuteSql("DELETE FROM LANGUAGE_SETTINGS WHERE LANGUAGE = '" & sLanguage.Replace("'", "''") & "'")
                dbLanguage.ExecuteSql("DELETE FROM LANGUAGE_SUBTEXTS WHERE LANGUAGE = '" & sLanguage.Replace("'", "''") & "'")
                dbLanguage.ExecuteSql("DELETE FROM LANGUAGE_TABLES WHERE LANGUAGE = '" & sLanguage.Replace("'", "''") & "'")

                dbLanguage.ExecuteSql("UPDATE LANGUAGE_USERS SET LANGUAGE = '' WHERE LANGUAGE = '" & sLanguage.Replace("'", "''") & "'")

                ' The combo is rebuilt from the database after the deletes, so the removed
                ' language no longer appears.
                coLanguage.Items.Clear()
                For Each sT As String In oLanguage.GetLanguages
                    coLanguage.Items.Add(sT)
                Next

                ' Falls back to the first listed language if GetDefaultLanguage throws. The grids
                ' are filled from the language shown in the combo.
                Try
                    coLanguage.Text = oLanguage.GetDefaultLanguage()
                Catch
                    Try
                        coLanguage.Text = coLanguage.Items(0).ToString
                    Catch
                    End Try
                End Try

                PopulateLanguage(coLanguage.Text, "", 0)

                ' Uses the saved sLanguage because the combo text has already moved to another
                ' language.
                MessageBox.Show(oLanguage.CT("Sprache") & " " & sLanguage & " " & oLanguage.CT("gelöscht!"), _
                    oLanguage.CT("Sprache löschen"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Offers a save dialog limited to the extension of the current data source, falling back to
    ''' .db3 when that is blank. Success or failure is reported from the Boolean that Export
    ''' returns.
    ''' </summary>
    Private Sub mnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click
        Dim sEx As String = Files.GetFileExtension(tConnection.sDataSource)
        ofdSave.FileName = coLanguage.Text
        If String.IsNullOrWhiteSpace(sEx) Then
            sEx = ".db3"
        End If
        ' This overwrites the language name set two lines above. The suggested file name is
        ' "Language " followed by the current ISO date with its hyphens removed.
        ofdSave.FileName = "Language " & Date2ISODate(Date.Now).Replace("-", "")
        ofdSave.Filter = oLanguage.CT("Sprachdatei") & " (*" & sEx & ")|*" & sEx
        If ofdSave.ShowDialog() = DialogResult.OK Then
            If oLanguage.Export(ofdSave.FileName) Then
                MessageBox.Show(oLanguage.CT("Sprachdatei exportiert"), oLanguage.CT("Export"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(oLanguage.CT("Sprachdatei konnte nicht exportiert werden!"), oLanguage.CT("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        End If

    End Sub

End Class
