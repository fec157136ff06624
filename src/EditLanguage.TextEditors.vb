' Handles the menu, button and grid events of the language editor form: importing, creating and
' repairing the language database, marking the default language, and looking up a culture. Texts,
' tool tips, replacements, help strings and help namespaces are exported from the LANGUAGES and
' LANGUAGE_REPLACEMENTS tables into three editor text boxes, one line per row with a leading
' asterisk line. The edited text is written back by background workers, each of which receives the
' shared tBackground field filled by its click handler. Editor text can be loaded from and saved
' to UTF-8 text files, and the two grids can be exported to or imported from spreadsheet files
' through OfficeOutput and OfficeImput. After data changes, PopulateLanguage reloads the grids for
' the language shown in coLanguage.
Partial Public Class EditLanguage
    Inherits System.Windows.Forms.Form

    Private Sub mnuImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImport.Click

        Dim sExtension As String

        ' The file filter uses the extension of the current data source, so imported files match
        ' the open database's type; a source without an extension falls back to ".db3", giving the
        ' filter "(*.db3)|*.db3".
        sExtension = GetFileExtension(tConnection.sDataSource)
        If String.IsNullOrWhiteSpace(sExtension) Then sExtension = ".db3"

        ofdLoad.Multiselect = False
        ofdLoad.FileName = ""
        ofdLoad.RestoreDirectory = False
        ofdLoad.Title = oLanguage.CT("Sprachdatei importieren")
        ofdLoad.Filter = oLanguage.CT("Sprachdatei") & " (*" & sExtension & ")|*" & sExtension

        Try
            If ofdLoad.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' A True result refreshes the language list first, so a newly imported language
                ' can be selected, and then reloads the grids for the current selection. A False
                ' result and a thrown exception both show the same error message.
                If oLanguage.Import(ofdLoad.FileName, True) Then
                    Me.PopulateLanguageSelection()
                    Me.PopulateLanguage(coLanguage.Text, "", 0)

                    MessageBox.Show(oLanguage.CT("Sprachdatei importiert"), oLanguage.CT("Import"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(oLanguage.CT("Sprachdatei konnte nicht oder nur unvollständig importiert werden!"), oLanguage.CT("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(oLanguage.CT("Sprachdatei konnte nicht oder nur unvollständig importiert werden!"), oLanguage.CT("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub mnuCreateLanguageDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCreateLanguageDat.Click

        If oLanguage.CreateLanguageDatabase Then
            ' Pending window messages are processed before the connection is rebuilt. All six
            ' Database objects are then recreated on the new tConnection, because the existing
            ' ones were built on the connection that existed before the database was created.
            Application.DoEvents()

            InitConnection()
            dbLanguage = New Database(tConnection, "")
            dbLanguage1 = New Database(tConnection, "")
            dbLanguage2 = New Database(tConnection, "")
            dbLanguage3 = New Database(tConnection, "")
            dbLanguage4 = New Database(tConnection, "")
            dbLanguageSettings = New Database(tConnection, "LANGUAGE_SETTINGS")

            ' Once the database exists, the create entry is hidden and the repair entry is shown
            ' instead.
            mnuCreateLanguageDat.Visible = False
            mnuRepairLanguageDat.Visible = True

            MessageBox.Show(oLanguage.CT("Sprachdatei erstellt!"), oLanguage.CT("Sprachdatei"), MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' bMessage adds a warning about display zoom after creation; it is not shown when
            ' creation fails.
            If bMessage Then MessageBox.Show(oLanguage.CT("Zoom oder Windows Zoom <> 100% führt zu fehlerhafter Positionierung der Steuerelemente!"), oLanguage.CT("Warnung!"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            MessageBox.Show(oLanguage.CT("Sprachdatei konnte nicht erstellt werden!"), oLanguage.CT("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub mnuRepairLanguageDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepairLanguageDat.Click

        If oLanguage.RepairLanguageDatabase() Then
            MessageBox.Show(oLanguage.CT("Sprachdatei erfolgreich komprimiert/repariert!"), oLanguage.CT("Sprachdatei"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(oLanguage.CT("Komprimierung oder Reparatur der Sprachdatei fehlgeschlagen!"), oLanguage.CT("Sprachdatei"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub mnuCloseLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseLanguage.Click
        Me.Close()
    End Sub

    Private Sub coLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coLanguage.SelectedIndexChanged

        Me.PopulateLanguage(coLanguage.Text, "", 0)

    End Sub

    Private Sub pbDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDefault.Click

        ' Only the stored default changes; the grids keep showing the same language, and the
        ' status label is updated to the new default.
        oLanguage.SetDefaultLanguage(coLanguage.Text)

        lbStat2.Text = coLanguage.Text

    End Sub

#Region "dfEditor"

    Private Sub pbTextOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTextOut.Click

        Dim sData() As String = Nothing
        Dim sBuilder As New System.Text.StringBuilder

        Using dbData As New Database(tConnection, "")
            sBuilder.AppendLine("*************************")

            dbData.DataTableName = "LANGUAGES"
            ' Single quotes in the language name are doubled for the SQL literal, so "it's"
            ' becomes 'it''s'. Rows are ordered by ROWID so each export lists the rows in the same
            ' order. Columns arrive in select order: 0 is ROWID, 1 is TEXT and 2 is TOOL_TIP_TEXT.
            dbData.SqlDataSet("SELECT ROWID, [TEXT], TOOL_TIP_TEXT FROM LANGUAGES WHERE [LANGUAGE] ='" & Replace(coLanguage.Text, "'", "''") & "' ORDER BY ROWID")
            For i = 0 To dbData.DataRowCount - 1
                dbData.GetDataRow(sData, i)

                ' Each text has "&" removed, and CR and LF are turned into "|" with doubled bars
                ' collapsed, so "a" CR LF "b" becomes "a||b" and then "a|b", keeping one row per
                ' editor line. The trailing Replace calls act on the StringBuilder, so they
                ' rewrite everything appended so far, including earlier lines.
                sBuilder.AppendLine(sData(1).Replace("&", "").Replace(ControlChars.Lf, "|").Replace(ControlChars.Cr, "|").Replace("||", "|")).Replace("Kontaktstoffart", "Kontakt Stoffart").Replace("Blockbezeichnung", "Block-Bezeichnung").Replace("Formatierungshilfe", "Formatierungs-Hilfe")
            Next i
        End Using
        dfEditor.Text = sBuilder.ToString
    End Sub

    Private Sub pbTextIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTextIn.Click
        ' The IsBusy check keeps a second click from starting this worker while it is still
        ' running.
        If bgwTextIn.IsBusy Then Exit Sub
        prbStat.Visible = True
        Me.Refresh()

        ' bPopulate is raised before the worker starts and stays set while it runs.
        bPopulate = True

        ' tBackground is the same field filled by all five import handlers. It carries the
        ' connection with bTransaction switched on, the whole editor text and the target language
        ' into the worker.
        tBackground.tConnection = tConnection
        tBackground.tConnection.bTransaction = True
        tBackground.sText = dfEditor.Text
        tBackground.sLanguage = coLanguage.Text

        ' RunWorkerAsync throws InvalidOperationException if this worker is still busy, so a
        ' second click before it finishes returns at the top of this handler.
        bgwTextIn.RunWorkerAsync(tBackground)
    End Sub

    Private Sub pbTipOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTipOut.Click

        Dim sData() As String = Nothing
        Dim sBuilder As New System.Text.StringBuilder

        Using dbData As New Database(tConnection, "")
            sBuilder.AppendLine("*************************")

            dbData.DataTableName = "LANGUAGES"
            dbData.SqlDataSet("SELECT ROWID, [TEXT], TOOL_TIP_TEXT FROM LANGUAGES WHERE [LANGUAGE] ='" & Replace(coLanguage.Text, "'", "''") & "' ORDER BY ROWID")
            For i = 0 To dbData.DataRowCount - 1
                dbData.GetDataRow(sData, i)

                ' Same line format as the text export, but taken from column 2, TOOL_TIP_TEXT, and
                ' without the extra word replacements.
                sBuilder.AppendLine(sData(2).Replace("&", "").Replace(ControlChars.Lf, "|").Replace(ControlChars.Cr, "|").Replace("||", "|"))
            Next i
        End Using
        dfEditor.Text = sBuilder.ToString
    End Sub

    Private Sub pbTipIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTipIn.Click
        ' Tool tips go through their own worker, bgwTipIn, reading the same dfEditor text box as
        ' the text import.
        If bgwTipIn.IsBusy Then Exit Sub
        prbStat.Visible = True
        Me.Refresh()

        bPopulate = True

        tBackground.tConnection = tConnection
        tBackground.tConnection.bTransaction = True
        tBackground.sText = dfEditor.Text
        tBackground.sLanguage = coLanguage.Text

        bgwTipIn.RunWorkerAsync(tBackground)
    End Sub

#End Region

#Region "dfEditor2"

    Private Sub pbReplaceOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbReplaceOut.Click

        Dim sData() As String = Nothing
        Dim sBuilder As New System.Text.StringBuilder

        Using dbData As New Database(tConnection, "")
            sBuilder.AppendLine("*************************")

            dbData.DataTableName = "LANGUAGE_REPLACEMENTS"
            ' Only REPLACEMENT is selected here, so the value sits at index 0 of the row array.
            dbData.SqlDataSet("SELECT REPLACEMENT FROM LANGUAGE_REPLACEMENTS WHERE [LANGUAGE] ='" & Replace(coLanguage.Text, "'", "''") & "' ORDER BY ROWID")
            For i = 0 To dbData.DataRowCount - 1
                dbData.GetDataRow(sData, i)

                ' As in the text export, the chained Replace calls rewrite the builder's whole
                ' content each time a row is added.
                sBuilder.AppendLine(sData(0).Replace("&", "").Replace(ControlChars.Lf, "|").Replace(ControlChars.Cr, "|").Replace("||", "|")).Replace("Kontaktstoffart", "Kontakt Stoffart").Replace("Blockbezeichnung", "Block-Bezeichnung").Replace("Formatierungshilfe", "Formatierungs-Hilfe")
            Next i
        End Using
        dfEditor2.Text = sBuilder.ToString

    End Sub

    Private Sub pbReplaceIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbReplaceIn.Click
        ' Replacements are read back from dfEditor2 by bgwReplaceIn, using the same shared
        ' tBackground field.
        If bgwReplaceIn.IsBusy Then Exit Sub
        prbStat.Visible = True
        Me.Refresh()

        bPopulate = True

        tBackground.tConnection = tConnection
        tBackground.tConnection.bTransaction = True
        tBackground.sText = dfEditor2.Text
        tBackground.sLanguage = coLanguage.Text

        bgwReplaceIn.RunWorkerAsync(tBackground)
    End Sub

#End Region

#Region "dfEditor3"

    Private Sub pbHelpOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbHelpOut.Click

        Dim sData() As String = Nothing
        Dim sBuilder As New System.Text.StringBuilder

        Using dbData As New Database(tConnection, "")
            sBuilder.AppendLine("*************************")

            dbData.DataTableName = "LANGUAGES"
            ' Column 1 is HELP_STRING. The URL export below runs the same query but takes column
            ' 2, and both fill dfEditor3, so each export replaces the other's output.
            dbData.SqlDataSet("SELECT ROWID, HELP_STRING, HELP_NAMESPACE FROM LANGUAGES WHERE [LANGUAGE] ='" & Replace(coLanguage.Text, "'", "''") & "' ORDER BY ROWID")
            For i = 0 To dbData.DataRowCount - 1
                dbData.GetDataRow(sData, i)

                sBuilder.AppendLine(sData(1).Replace("&", "").Replace(ControlChars.Lf, "|").Replace(ControlChars.Cr, "|").Replace("||", "|"))
            Next i
        End Using
        dfEditor3.Text = sBuilder.ToString
    End Sub

    Private Sub pbHelpIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbHelpIn.Click
        ' bgwHelpIn writes dfEditor3 back as help strings; bgwUrlIn reads the same text box.
        If bgwHelpIn.IsBusy Then Exit Sub
        prbStat.Visible = True
        Me.Refresh()

        bPopulate = True

        tBackground.tConnection = tConnection
        tBackground.tConnection.bTransaction = True
        tBackground.sText = dfEditor3.Text
        tBackground.sLanguage = coLanguage.Text

        bgwHelpIn.RunWorkerAsync(tBackground)
    End Sub

    Private Sub pbUrlOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbUrlOut.Click

        Dim sData() As String = Nothing
        Dim sBuilder As New System.Text.StringBuilder

        Using dbData As New Database(tConnection, "")
            sBuilder.AppendLine("*************************")

            dbData.DataTableName = "LANGUAGES"
            dbData.SqlDataSet("SELECT ROWID, HELP_STRING, HELP_NAMESPACE FROM LANGUAGES WHERE [LANGUAGE] ='" & Replace(coLanguage.Text, "'", "''") & "' ORDER BY ROWID")
            For i = 0 To dbData.DataRowCount - 1
                dbData.GetDataRow(sData, i)

                sBuilder.AppendLine(sData(2).Replace("&", "").Replace(ControlChars.Lf, "|").Replace(ControlChars.Cr, "|").Replace("||", "|"))
            Next i
        End Using
        dfEditor3.Text = sBuilder.ToString
    End Sub

    Private Sub pbUrlIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbUrlIn.Click
        ' Because help strings and namespaces share dfEditor3, the editor should hold the URL
        ' export when this import runs.
        If bgwUrlIn.IsBusy Then Exit Sub
        prbStat.Visible = True
        Me.Refresh()

        bPopulate = True

        tBackground.tConnection = tConnection
        tBackground.tConnection.bTransaction = True
        tBackground.sText = dfEditor3.Text
        tBackground.sLanguage = coLanguage.Text

        bgwUrlIn.RunWorkerAsync(tBackground)
    End Sub

#End Region

#Region "Search culture"

    Private Sub pbCCulture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCCulture.Click

        Me.SearchCulture()

    End Sub

    Private Sub SearchCulture()

        Dim dlgSearch As New SearchCulture(nStyle)
        Dim tCulture As SearchCulture.CULTURE

        ' The dialog returns a CULTURE structure rather than a DialogResult; its fields fill the
        ' right-to-left check box, the ID field and the culture name.
        tCulture = dlgSearch.ShowDialog()

        cbRightToLeft.Checked = tCulture.bRightToLeft
        dfCCultureID.Text = tCulture.sId

        ' The native name is shown alone when it equals the display name; otherwise it is shown as
        ' "Native (Display)".
        If tCulture.sNativeName = tCulture.sDisplayName Then
            dfCCulture.Text = tCulture.sNativeName
        Else
            dfCCulture.Text = tCulture.sNativeName & " (" & tCulture.sDisplayName & ")"
        End If

        sActualGroup = tCulture.sIdGroup

        dbLanguage.DataTableName = "LANGUAGE_SETTINGS"

        ' The status label shows the culture stored for the default language, not for the language
        ' selected in coLanguage. The first row of the result is used.
        dbLanguageSettings.SqlDataSet("SELECT CULTURE_ID, CULTURE_GROUP_ID, FONT_DIRECTION FROM LANGUAGE_SETTINGS WHERE [LANGUAGE] ='" & Replace(oLanguage.GetDefaultLanguage, "'", "''") & "' ORDER BY ROWID")
        Try
            Dim sData() As String = Nothing
            ' If no settings row exists, the exception is swallowed and lbStat2 keeps its previous
            ' text.
            dbLanguageSettings.GetDataRow(sData, 0)
            lbStat2.Text = GetCultureName(sData(0))
        Catch Ex As Exception
        End Try

    End Sub

#End Region

#Region "tblLanguage2"

    Private Sub tblLanguage2_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles tblLanguage2.UserDeletingRow

        If MessageBox.Show(oLanguage.CT("Wollen Sie den Eintrag löschen?"), oLanguage.CT("Eintrag löschen"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            ' The first grid cell is taken as the ROWID of the replacement row. The database row
            ' is deleted before the grids are reloaded.
            dbLanguage2.ExecuteSql("DELETE FROM LANGUAGE_REPLACEMENTS WHERE ROWID = " & e.Row.Cells(0).Value.ToString)
            Me.PopulateLanguage(coLanguage.Text, "", 0)
            ' Leaving Cancel False lets the grid remove the row as well; setting it True on Cancel
            ' keeps the row in both grid and database.
            e.Cancel = False
        Else
            e.Cancel = True
        End If

    End Sub

#End Region

    Private Shared Function GetCultureName(ByVal sCultureId As String) As String
        Dim tCultures() As System.Globalization.CultureInfo
        Dim tCulture As System.Globalization.CultureInfo

        ' The ID is matched against each culture's LCID as a decimal string, across all culture
        ' types. The name uses the same "Native (Display)" format as SearchCulture, and an ID that
        ' matches no culture returns an empty string.
        tCultures = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
        For Each tCulture In tCultures
            If sCultureId = tCulture.LCID.ToString Then
                If tCulture.NativeName = tCulture.DisplayName Then
                    Return tCulture.NativeName
                Else
                    Return tCulture.NativeName & " (" & tCulture.DisplayName & ")"
                End If
            End If
        Next tCulture

        Return ""
    End Function

    Private Sub mnuControls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControls.Click

        bPopulate = True

        ' Every ordered pair of different languages is visited, so with 3 languages there are 6
        ' copy passes. Each pass copies the source language's control rows under the target
        ' language's name.
        For Each sCurrent As String In oLanguage.GetLanguages
            For Each sSearch As String In oLanguage.GetLanguages
                If Not sCurrent = sSearch Then
                    ' INSERT OR IGNORE skips rows that would break a uniqueness constraint. When
                    ' ExecuteSql returns a non-blank string for it, the copy is run again as a
                    ' plain INSERT with the language column aliased.
                    If Not String.IsNullOrWhiteSpace(dbLanguage.ExecuteSql("INSERT OR IGNORE INTO LANGUAGES SELECT '" & Replace(sSearch, "'", "''") & "',CONTROL, CONTROL_NAME, TEXT, TEXT_ALIGN, TOOL_TIP_TEXT, FONT_NAME, FONT_SIZE, FONT_STYLE, DRAWING_POINT, DRAWING_SIZE, SHOW_HELP, HELP_STRING, HELP_NAMESPACE, HELP_NAVIGATOR, HELP_KEYWORD " & dbLanguage.GetInsertLogString & " FROM LANGUAGES WHERE LANGUAGE = '" & Replace(sCurrent, "'", "''") & "' ORDER BY ROWID")) Then
                        dbLanguage.ExecuteSql("INSERT INTO LANGUAGES SELECT '" & Replace(sSearch, "'", "''") & "'  AS [LANGUAGE], [CONTROL], CONTROL_NAME, [TEXT], TEXT_ALIGN, TOOL_TIP_TEXT, FONT_NAME, FONT_SIZE, FONT_STYLE, DRAWING_POINT, DRAWING_SIZE, SHOW_HELP, HELP_STRING, HELP_NAMESPACE, HELP_NAVIGATOR, HELP_KEYWORD " & dbLanguage.GetInsertLogString & " FROM LANGUAGES WHERE [LANGUAGE] = '" & Replace(sCurrent, "'", "''") & "' ORDER BY ROWID")
                    End If
                    ' The replacement table follows the same pattern, with the row copies run
                    ' through dbLanguage2.
                    If Not String.IsNullOrWhiteSpace(dbLanguage2.ExecuteSql("INSERT OR IGNORE INTO LANGUAGE_REPLACEMENTS SELECT '" & Replace(sSearch, "'", "''") & "' , CONTROL, CONTROL_TEXT, REPLACEMENT " & dbLanguage.GetInsertLogString & " FROM LANGUAGE_REPLACEMENTS WHERE LANGUAGE = '" & Replace(sCurrent, "'", "''") & "' ORDER BY ROWID")) Then
                        dbLanguage2.ExecuteSql("INSERT INTO LANGUAGE_REPLACEMENTS SELECT '" & Replace(sSearch, "'", "''") & "' AS [LANGUAGE], [CONTROL], CONTROL_TEXT, REPLACEMENT " & dbLanguage.GetInsertLogString & " FROM LANGUAGE_REPLACEMENTS WHERE [LANGUAGE] = '" & Replace(sCurrent, "'", "''") & "' ORDER BY ROWID")
                    End If
                End If
            Next sSearch
        Next sCurrent

        ' bPopulate is cleared only after all pairs have been processed.
        bPopulate = False

        MessageBox.Show(oLanguage.CT("Steuerelemente nachgeführt"), oLanguage.CT("Aktualisierung"), MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub pbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSearch.Click
        ' The search uses sActualLanguage rather than coLanguage.Text, and surrounding blanks are
        ' trimmed from the search text.
        Me.PopulateLanguage(sActualLanguage, dfSearch.Text.Trim, 0)
    End Sub

#Region "Import und Export RichTextBox"

    Private Sub mnuLoadCList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadCList.Click
        Dim sExtension As String = Nothing
        Dim sFilter As String

        ofdLoad.Title = oLanguage.CT("Steuerelemente-Liste laden")
        sFilter = oLanguage.CT("Textdatei") & " .txt|*.txt"
        ' Spreadsheet formats are added to the filter only when Functions.IsExcel or
        ' Functions.IsCalc returns True; otherwise only text files can be chosen.
        If Functions.IsExcel() OrElse Functions.IsCalc() Then
            sFilter = sFilter & "|" & oLanguage.CT("Excel") & " .xls|*.xls"
            sFilter = sFilter & "|" & oLanguage.CT("Excel") & " .xlsx|*.xlsx"
            sFilter = sFilter & "|" & oLanguage.CT("ODF") & " .ods|*.ods"
        End If
        ofdLoad.Filter = sFilter
        ofdLoad.Multiselect = False

        If ofdLoad.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The extension is taken from the lower-cased name, so "List.TXT" is handled as
            ' ".txt".
            sExtension = GetFileExtension(ofdLoad.FileName.ToLower)

            If sExtension = ".txt" Then
                Using rwRead As New ReadWrite(ofdLoad.FileName)
                    rwRead.CodePage = System.Text.Encoding.UTF8
                    dfEditor.Text = rwRead.ReadFileToString
                End Using
            Else
                prbStat.Visible = True
                ' Any earlier importer is disposed before a new one is created, so only one
                ' OfficeImput is held in oImport at a time.
                If Not oImport Is Nothing Then oImport.Dispose()
                oImport = New OfficeImput

                oImport.FileName = ofdLoad.FileName
                ' Six columns are read, and the row limit is the grid's row count plus one for the
                ' header line; a grid with 40 rows allows 41 rows.
                oImport.MaxColumn = 6
                oImport.MaxRow = tblLanguage.Rows.Count + 1
                oImport.Header = True
                oImport.ShowProgress = True
                oImport.TableName = oLanguage.CT("Steuerelemente-Liste")

                ' If StartImport returns False, StopImport is called to end the started import.
                If Not oImport.StartImport() Then
                    oImport.StopImport()
                End If
            End If
        End If
    End Sub

    Private Sub mnuSaveCList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveCList.Click
        Dim sExtension As String
        Dim sFilter As String

        ofdSave.Title = oLanguage.CT("Steuerelemente-Liste speichern")
        sFilter = oLanguage.CT("Textdatei") & " .txt|*.txt"

        If Functions.IsExcel() OrElse Functions.IsCalc() Then
            sFilter = sFilter & "|" & oLanguage.CT("Excel") & " .xls|*.xls"
            ' .xls and .ods are offered when either Excel or Calc is available, but .xlsx is
            ' offered for saving only when Excel is.
            If Functions.IsExcel() Then
                sFilter = sFilter & "|" & oLanguage.CT("Excel") & " .xlsx|*.xlsx"
            End If
            sFilter = sFilter & "|" & oLanguage.CT("ODF") & " .ods|*.ods"
        End If

        ofdSave.Filter = sFilter
        ' The suggested file name is the selected language's name.
        ofdSave.FileName = coLanguage.Text
        If ofdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then

            sExtension = GetFileExtension(ofdSave.FileName.ToLower)

            ' A text file receives the dfEditor contents, while spreadsheet formats export the
            ' tblLanguage grid instead. Any other extension writes nothing.
            If sExtension = ".txt" Then
                Using rwWrite As New ReadWrite(ofdSave.FileName)
                    rwWrite.CodePage = System.Text.Encoding.UTF8
                    rwWrite.WriteStringToFile(dfEditor.Text)
                End Using
            ElseIf sExtension = ".xls" OrElse sExtension = ".xlsx" Then
                Using odCalc As New OfficeOutput
                    odCalc.ExportDestination = OfficeOutput.ExportType.Excel
                    odCalc.Header = True
                    ' Hidden grid columns are included in the export, and the output application
                    ' stays hidden while it runs.
                    odCalc.HiddenColumns = True
                    odCalc.ShowProgress = True
                    odCalc.FileName = ofdSave.FileName
                    odCalc.Visible = False
                    odCalc.TableName = oLanguage.CT("Steuerelemente-Liste")
                    odCalc.ExportSource = tblLanguage
                    If Not odCalc.StartExport() Then
                        odCalc.StopExport()
                    End If

                End Using
            ElseIf sExtension = ".ods" Then
                Using odCalc As New OfficeOutput
                    odCalc.ExportDestination = OfficeOutput.ExportType.Calc
                    odCalc.Header = True
                    odCalc.HiddenColumns = True
                    odCalc.ShowProgress = True
                    odCalc.FileName = ofdSave.FileName
                    odCalc.Visible = False
                    odCalc.TableName = oLanguage.CT("Steuerelemente-Liste")
                    odCalc.ExportSource = tblLanguage
                    If Not odCalc.StartExport() Then
                        odCalc.StopExport()
                    End If
                End Using
            End If
        End If
    End Sub


    Private Sub mnuLoadHList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadHList.Click
        ofdLoad.Title = oLanguage.CT("Steuerelemente-Hilfe-Liste laden")
        ' Help lists use plain UTF-8 text files only and load into dfEditor3, which both the help
        ' string and URL imports read.
        ofdLoad.Filter = oLanguage.CT("Textdatei") & " .txt|*.txt"
        ofdLoad.Multiselect = False
        If ofdLoad.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Using rwRead As New ReadWrite(ofdLoad.FileName)
                rwRead.CodePage = System.Text.Encoding.UTF8
                dfEditor3.Text = rwRead.ReadFileToString
            End Using
        End If
    End Sub

    Private Sub mnuSaveHList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveHList.Click
        ofdSave.Title = oLanguage.CT("Steuerelemente-Hilfe-Liste speichern")
        ofdSave.Filter = oLanguage.CT("Textdatei") & " .txt|*.txt"

        ofdSave.FileName = coLanguage.Text
        If ofdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Writes whatever dfEditor3 holds at the moment, whether help strings or help
            ' namespaces.
            Using rwWrite As New ReadWrite(ofdSave.FileName)
                rwWrite.CodePage = System.Text.Encoding.UTF8
                rwWrite.WriteStringToFile(dfEditor3.Text)
            End Using
        End If
    End Sub


    Private Sub mnuLoadRList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadRList.Click
        Dim sExtension As String = Nothing
        Dim sFilter As String

        ofdLoad.Title = oLanguage.CT("Ersetz-Liste laden")
        sFilter = oLanguage.CT("Textdatei") & " .txt|*.txt"

        If Functions.IsExcel() OrElse Functions.IsCalc() Then
            sFilter = sFilter & "|" & oLanguage.CT("Excel") & " .xls|*.xls"
            sFilter = sFilter & "|" & oLanguage.CT("Excel") & " .xlsx|*.xlsx"
            sFilter = sFilter & "|" & oLanguage.CT("ODF") & " .ods|*.ods"
        End If

        ofdLoad.Filter = sFilter
        ofdLoad.Multiselect = False
        If ofdLoad.ShowDialog() = Windows.Forms.DialogResult.OK Then

            sExtension = GetFileExtension(ofdLoad.FileName.ToLower)

            If sExtension = ".txt" Then
                Using rwRead As New ReadWrite(ofdLoad.FileName)
                    rwRead.CodePage = System.Text.Encoding.UTF8
                    dfEditor2.Text = rwRead.ReadFileToString
                End Using
            Else
                prbStat.Visible = True
                If Not oImport Is Nothing Then oImport.Dispose()
                oImport = New OfficeImput

                oImport.FileName = ofdLoad.FileName
                ' The replacement grid is read with five columns, and its row limit is
                ' tblLanguage2's row count plus one for the header.
                oImport.MaxColumn = 5
                oImport.MaxRow = tblLanguage2.Rows.Count + 1
                oImport.Header = True
                oImport.ShowProgress = True
                oImport.TableName = oLanguage.CT("Ersetz-Liste")

                If Not oImport.StartImport() Then
                    oImport.StopImport()
                End If
            End If
        End If
    End Sub

    Private Sub mnuSaveRList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveRList.Click
        Dim sExtension As String
        Dim sFilter As String

        ofdSave.Title = oLanguage.CT("Ersetz-Liste speichern")
        sFilter = oLanguage.CT("Textdatei") & " .txt|*.txt"


        If Functions.IsExcel() OrElse Functions.IsCalc() Then
            sFilter = sFilter & "|" & oLanguage.CT("Excel") & " .xls|*.xls"
            If Functions.IsExcel() Then
                sFilter = sFilter & "|" & oLanguage.CT("Excel") & " .xlsx|*.xlsx"
            End If
            sFilter = sFilter & "|" & oLanguage.CT("ODF") & " .ods|*.ods"
        End If

        ofdSave.Filter = sFilter

        ofdSave.FileName = coLanguage.Text
        If ofdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then

            sExtension = GetFileExtension(ofdSave.FileName.ToLower)

            ' Text files receive dfEditor2, while the spreadsheet branches export the tblLanguage2
            ' grid. Any other extension writes nothing.
            If sExtension = ".txt" Then
                Using rwWrite As New ReadWrite(ofdSave.FileName)
                    rwWrite.CodePage = System.Text.Encoding.UTF8
                    rwWrite.WriteStringToFile(dfEditor2.Text)
                End Using
            ElseIf sExtension = ".xls" OrElse sExtension = ".xlsx" Then
                Using odCalc As New OfficeOutput
                    odCalc.ExportDestination = OfficeOutput.ExportType.Excel
                    odCalc.Header = True
                    odCalc.HiddenColumns = True
                    odCalc.ShowProgress = True
                    odCalc.FileName = ofdSave.FileName
                    odCalc.Visible = False
                    odCalc.TableName = oLanguage.CT("Ersetz-Liste")
                    odCalc.ExportSource = tblLanguage2
                    If Not odCalc.StartExport() Then
                        odCalc.StopExport()
                    End If

                End Using
            ElseIf sExtension = ".ods" Then
                Using odCalc As New OfficeOutput
                    odCalc.ExportDestination = OfficeOutput.ExportType.Calc
                    odCalc.Header = True
                    odCalc.HiddenColumns = True
                    odCalc.ShowProgress = True
                    odCalc.FileName = ofdSave.FileName
                    odCalc.Visible = False
                    odCalc.TableName = oLanguage.CT("Ersetz-Liste")
                    odCalc.ExportSource = tblLanguage2
                    If Not odCalc.StartExport() Then
                        odCalc.StopExport()
                    End If
                End Using
            End If
        End If
    End Sub

#End Region


End Class
