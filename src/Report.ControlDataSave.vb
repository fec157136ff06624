' Turns the current state of one report control, and then of all its child controls, into SQL
' statements for the REPORT table and appends them to lstUpdate instead of running them. The
' shared dbData helper is reset and filled with column values for each control, and its Insert and
' Update strings are what get queued. Stored values in dicActualData are compared with the
' control's current value, so that unchanged controls queue nothing. Controls listed in
' dicActualPrimaryKey also add their text to dicActualPrimaryKeyParts, so that text accumulates
' across the whole recursive walk. Image controls may also read the stored image back through a
' separate Database connection to compare formats.
Imports System.IO, System.Text, System.ComponentModel
Imports Microsoft.VisualBasic, System.Math
Imports System.Management, System.Xml
Imports System.IO.Compression, SevenZip
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports ICSharpCode.SharpZipLib.Zip, System.Drawing.Imaging
Imports PdfSharp
Imports System.Runtime.Serialization.Formatters.Binary
Imports Control1 = Controls1
Partial Public Class Report
    Implements IDisposable


    ''' <summary>
    ''' Queues statements for oControl, then hands oControl.Controls to ControlsDataSaveControls
    ''' with the same bInsertOnly flag. Every skip path jumps to the shared label at the end, so
    ''' children are processed even when the parent itself writes nothing. With bInsertOnly set,
    ''' only Insert statements are queued. The one exception is an unchecked radio button, which
    ''' then queues no statement at all.
    ''' </summary>
    Private Sub ControlDataSaveControls(ByVal oControl As Control, Optional ByVal bInsertOnly As Boolean = False)

        ' True when dicActualData holds a stored record under the control's name. Every "value
        ' unchanged" comparison below is guarded by it, because oActualData stays Nothing
        ' otherwise.
        Dim bNewData As Boolean = False
        ' Cleared by any branch that finds the stored value equal to the current one. Once it is
        ' False, the control's Insert and Update are skipped.
        Dim bWriteToDatabase As Boolean = True
        Dim oActualData As INTERN_DATA = Nothing

        ' The table name is set again on every call because a blank or whitespace schema means the
        ' table is used without a prefix.
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = ReportDatabaseSchema & ".REPORT"
        Else
            dbData.DataTableName = "REPORT"
        End If

        ' dbData is shared by all recursive calls. Clearing it here is safe because each call
        ' queues its statements before it recurses into its children.
        dbData.ClearDataSet()
        dbData.ClearValues()

        If dicActualData.ContainsKey(oControl.Name) Then
            oActualData = dicActualData(oControl.Name)
            bNewData = True
        End If

        ' Dispatch uses the full runtime type name. Types with an empty case, and any type not
        ' listed, queue nothing but still fall through to the children.
        Select Case oControl.GetType.ToString
            Case "Controls1.Frame"
            Case "Controls1.Panel"
            Case "Controls1.Label"
            Case "Controls1.DataField"
                Dim dataframe As Control1.DataField
                dataframe = oControl
                ' Columns are added in the same order as the column list passed to Insert and
                ' Update. The third argument is True for the text columns and False for VALENCE
                ' and DELETED, which get digit strings.
                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)

                ' bEncriptValue is False only when bEncripted is on and the field is a non-key
                ' Days or Numeric field. Example: with encryption on, a non-key Numeric field
                ' holding "42" gets an empty REPORT_VALUE and its text goes only into
                ' REPORT_LONG_VALUE.
                Dim bEncriptValue As Boolean
                If bEncripted Then
                    If dataframe.DataFieldType = Control1.DataField.eFieldType.Days _
                    OrElse dataframe.DataFieldType = Control1.DataField.eFieldType.Numeric Then
                        If Not dataframe.PrimaryKey Then
                            bEncriptValue = False
                        Else
                            bEncriptValue = True
                        End If
                    Else
                        bEncriptValue = True
                    End If
                Else
                    bEncriptValue = True
                End If

                ' A text longer than 255 characters is cut to its first 255 characters, so 300
                ' characters become 255. No unchanged comparison is made on this branch, so the
                ' full text is compared only through REPORT_LONG_VALUE below.
                If dataframe.Text.Length > 255 AndAlso bEncriptValue = True Then
                    dbData.AddValue("REPORT_VALUE", dataframe.Text.Substring(0, 255), True)
                Else
                    If bEncriptValue Then
                        ' If the stored short value equals the text, the whole row is skipped,
                        ' even if the long value below would differ.
                        If bNewData AndAlso dataframe.Text = oActualData.sReportValue Then
                            bWriteToDatabase = False
                        Else
                            dbData.AddValue("REPORT_VALUE", dataframe.Text, True)
                        End If

                    Else
                        dbData.AddValue("REPORT_VALUE", "", True)
                    End If
                End If

                ' Only Valence-type fields copy their text into VALENCE. All other fields store
                ' "0".
                If dataframe.FieldType = Control1.DataField.eFieldType2.Valence Then
                    dbData.AddValue("VALENCE", dataframe.Text, False)
                Else
                    dbData.AddValue("VALENCE", "0", False)
                End If

                ' A long value is built whenever the text exceeds 255 characters or the report is
                ' encrypted.
                If dataframe.Text.Length > 255 OrElse bEncripted Then
                    ' A primary key field with a short text keeps REPORT_LONG_VALUE empty, because
                    ' its full text already sits in REPORT_VALUE.
                    If dataframe.PrimaryKey AndAlso dataframe.Text.Length <= 255 Then
                        dbData.AddValue("REPORT_LONG_VALUE", "", True)
                    ElseIf bNewData Then
                        Dim sData As String
                        ' Fields whose value is not kept in REPORT_VALUE pass the control name and
                        ' True to CompressLongText. The others pass an empty name and False.
                        If bEncriptValue = False Then
                            sData = CompressLongText(dataframe.Text, dataframe.Name, True)
                        Else
                            sData = CompressLongText(dataframe.Text, "", False)
                        End If
                        ' The comparison is made on the compressed string, so it succeeds only
                        ' when CompressLongText returns exactly the stored sLongValue.
                        If oActualData.sLongValue = sData Then
                            bWriteToDatabase = False
                        Else
                            dbData.AddValue("REPORT_LONG_VALUE", sData, True)
                        End If
                    Else
                        If bEncriptValue = False Then
                            dbData.AddValue("REPORT_LONG_VALUE", CompressLongText(dataframe.Text, dataframe.Name, True), True)
                        Else
                            dbData.AddValue("REPORT_LONG_VALUE", CompressLongText(dataframe.Text, "", False), True)
                        End If

                    End If


                Else
                    dbData.AddValue("REPORT_LONG_VALUE", "", True)
                End If

                If Not bWriteToDatabase Then GoTo ControlDataSaveControlsChildren

                dbData.AddValue("DELETED", "0", False)


                ' Both an Insert and an Update are queued for the same values, each ended with
                ' ";", so lstUpdate holds a batch of statements. The "1,3,4,8" argument is passed
                ' to Update unchanged.
                lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, REPORT, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")

                If Not bInsertOnly Then
                    lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, REPORT, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1,3,4,8") & ";")
                End If


                ' dicActualPrimaryKey maps the control name to a row number nRow, and
                ' dicActualPrimaryKeyParts collects the key texts per row. Example: row 0 is empty
                ' and the dictionary has no entries; text "A" is stored as "A". A second control
                ' on row 0 with "B" removes the entry first, so the count is 0 and "AB" is stored.
                If dicActualPrimaryKey.ContainsKey(dataframe.Name) Then
                    Dim nRow As Integer = dicActualPrimaryKey(dataframe.Name)
                    Dim sPrimaryValue As String
                    If dicActualPrimaryKeyParts.ContainsKey(nRow) Then
                        sPrimaryValue = dicActualPrimaryKeyParts(nRow)
                        dicActualPrimaryKeyParts.Remove(nRow)
                        If dicActualPrimaryKeyParts.Count > 0 Then
                            ' The leading space depends on whether other rows already hold entries
                            ' after the removal, not on the earlier text of this row.
                            dicActualPrimaryKeyParts.Add(nRow, " " & sPrimaryValue & dataframe.Text)
                        Else
                            dicActualPrimaryKeyParts.Add(nRow, sPrimaryValue & dataframe.Text)
                        End If
                    Else
                        If dicActualPrimaryKeyParts.Count > 0 Then
                            dicActualPrimaryKeyParts.Add(nRow, " " & dataframe.Text)
                        Else
                            dicActualPrimaryKeyParts.Add(nRow, dataframe.Text)
                        End If
                    End If

                End If


            ' The rich text box saves plain text in REPORT_VALUE and the full RTF markup in
            ' REPORT_LONG_VALUE.
            Case "Controls1.RichTextBoxPrintCtrl"
                Dim dataframe As Control1.RichTextBoxPrintCtrl
                dataframe = oControl
                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)

                ' Encrypted reports keep REPORT_VALUE empty, so the text exists only in the
                ' compressed long value.
                If dataframe.Text.Length > 255 AndAlso Not bEncripted Then
                    dbData.AddValue("REPORT_VALUE", dataframe.Text.Substring(0, 255), True)
                Else
                    If Not bEncripted Then
                        dbData.AddValue("REPORT_VALUE", dataframe.Text, True)
                    Else
                        dbData.AddValue("REPORT_VALUE", "", True)
                    End If
                End If

                dbData.AddValue("VALENCE", "0", False)

                ' Unlike the other controls, this branch compares the decoded stored value from
                ' ExtractLongText with the current Rtf instead of comparing compressed strings.
                ' Equal RTF skips the row.
                If bNewData Then
                    If dataframe.Rtf = ExtractLongText(oActualData.sLongValue, True, dataframe.Name) Then
                        bWriteToDatabase = False
                    Else
                        ' The encryption flag for CompressLongText comes straight from bEncripted
                        ' here, with the control name always passed.
                        dbData.AddValue("REPORT_LONG_VALUE", CompressLongText(dataframe.Rtf, dataframe.Name, bEncripted), True)
                    End If
                Else
                    dbData.AddValue("REPORT_LONG_VALUE", CompressLongText(dataframe.Rtf, dataframe.Name, bEncripted), True)
                End If

                If Not bWriteToDatabase Then GoTo ControlDataSaveControlsChildren

                dbData.AddValue("DELETED", "0", False)

                lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, REPORT, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")

                If bInsertOnly Then GoTo ControlDataSaveControlsChildren

                lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, REPORT, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1,3,4,8") & ";")

            ' Works like the data field branch, but the encryption choice depends only on
            ' bEncripted and PrimaryKey, not on a field type.
            Case "Controls1.MaskedTextBox"

                Dim dataframe As Control1.MaskedTextBox
                dataframe = oControl
                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)

                If dataframe.Text.Length > 255 Then
                    ' Encrypted non-key text over 255 characters gets an empty REPORT_VALUE, and
                    ' its content goes only into the long value below.
                    If bEncripted = False OrElse dataframe.PrimaryKey = True Then
                        dbData.AddValue("REPORT_VALUE", dataframe.Text.Substring(0, 255), True)
                    Else
                        dbData.AddValue("REPORT_VALUE", "", True)
                    End If
                Else
                    If bEncripted = False OrElse dataframe.PrimaryKey = True Then
                        If bNewData AndAlso dataframe.Text = oActualData.sReportValue Then
                            bWriteToDatabase = False
                        Else
                            dbData.AddValue("REPORT_VALUE", dataframe.Text, True)
                        End If
                    Else
                        dbData.AddValue("REPORT_VALUE", "", True)
                    End If
                End If
                dbData.AddValue("VALENCE", "0", False)

                If dataframe.Text.Length > 255 OrElse bEncripted Then
                    If dataframe.PrimaryKey AndAlso dataframe.Text.Length <= 255 Then
                        dbData.AddValue("REPORT_LONG_VALUE", "", True)
                    ElseIf bNewData Then
                        ' CompressLongText is called once and its result is reused, both for the
                        ' comparison and as the stored value.
                        Dim sData As String = CompressLongText(dataframe.Text, dataframe.Name, bEncripted)
                        If oActualData.sLongValue = sData Then
                            bWriteToDatabase = False
                        Else
                            dbData.AddValue("REPORT_LONG_VALUE", sData, True)
                        End If
                    Else
                        dbData.AddValue("REPORT_LONG_VALUE", CompressLongText(dataframe.Text, dataframe.Name, bEncripted), True)
                    End If
                Else
                    dbData.AddValue("REPORT_LONG_VALUE", "", True)
                End If

                If Not bWriteToDatabase Then GoTo ControlDataSaveControlsChildren

                dbData.AddValue("DELETED", "0", False)

                lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, REPORT, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")

                If Not bInsertOnly Then
                    lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, REPORT, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1,3,4,8") & ";")
                End If


                ' Key text is accumulated per row exactly as in the data field branch.
                If dicActualPrimaryKey.ContainsKey(dataframe.Name) Then
                    Dim nRow As Integer = dicActualPrimaryKey(dataframe.Name)
                    Dim sPrimaryValue As String
                    If dicActualPrimaryKeyParts.ContainsKey(nRow) Then
                        sPrimaryValue = dicActualPrimaryKeyParts(nRow)
                        dicActualPrimaryKeyParts.Remove(nRow)
                        If dicActualPrimaryKeyParts.Count > 0 Then
                            dicActualPrimaryKeyParts.Add(nRow, " " & sPrimaryValue & dataframe.Text)
                        Else
                            dicActualPrimaryKeyParts.Add(nRow, sPrimaryValue & dataframe.Text)
                        End If
                    Else
                        If dicActualPrimaryKeyParts.Count > 0 Then
                            dicActualPrimaryKeyParts.Add(nRow, " " & dataframe.Text)
                        Else
                            dicActualPrimaryKeyParts.Add(nRow, dataframe.Text)
                        End If
                    End If

                End If

            ' Combo boxes store their text plus the valence of the selected entry.
            Case "Controls1.ComboBox"
                Dim dataframe As Control1.ComboBox
                dataframe = oControl

                ' A combo box that is not a primary key but has PrimayKeyList set is not saved at
                ' all. Only its children are processed.
                If Not dataframe.PrimaryKey AndAlso dataframe.PrimayKeyList Then GoTo ControlDataSaveControlsChildren

                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)

                If dataframe.Text.Length > 255 Then
                    dbData.AddValue("REPORT_VALUE", dataframe.Text.Substring(0, 255), True)
                Else
                    If bNewData AndAlso dataframe.Text = oActualData.sReportValue Then
                        bWriteToDatabase = False
                    Else
                        dbData.AddValue("REPORT_VALUE", dataframe.Text, True)
                    End If

                End If
                ' VALENCE is the entry of Valences at SelectedIndex. With no selection, or if
                ' reading it throws (for example, when Valences has fewer entries than the list),
                ' "-1" is stored.
                Try
                    If dataframe.SelectedIndex <> -1 Then

                        dbData.AddValue("VALENCE", dataframe.Valences(dataframe.SelectedIndex).ToString, False)
                    Else
                        dbData.AddValue("VALENCE", "-1", False)

                    End If
                Catch ex As Exception
                    dbData.AddValue("VALENCE", "-1", False)
                End Try

                ' Unlike the other text controls, the combo box ignores bEncripted and builds a
                ' long value only for text over 255 characters, compressed without a name.
                If dataframe.Text.Length > 255 Then

                    If bNewData Then
                        Dim sData As String = CompressLongText(dataframe.Text, "", False)
                        If oActualData.sLongValue = sData Then
                            bWriteToDatabase = False
                        Else
                            dbData.AddValue("REPORT_LONG_VALUE", sData, True)
                        End If
                    Else
                        dbData.AddValue("REPORT_LONG_VALUE", CompressLongText(dataframe.Text, "", False), True)
                    End If
                Else
                    dbData.AddValue("REPORT_LONG_VALUE", "", True)
                End If

                If Not bWriteToDatabase Then GoTo ControlDataSaveControlsChildren

                dbData.AddValue("DELETED", "0", False)

                lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, REPORT, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")

                If Not bInsertOnly Then
                    lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, REPORT, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1,3,4,8") & ";")
                End If


                ' Key text is accumulated per row exactly as in the data field branch. This is
                ' reached only when the row was not skipped as unchanged.
                If dicActualPrimaryKey.ContainsKey(dataframe.Name) Then
                    Dim nRow As Integer = dicActualPrimaryKey(dataframe.Name)
                    Dim sPrimaryValue As String
                    If dicActualPrimaryKeyParts.ContainsKey(nRow) Then
                        sPrimaryValue = dicActualPrimaryKeyParts(nRow)
                        dicActualPrimaryKeyParts.Remove(nRow)
                        If dicActualPrimaryKeyParts.Count > 0 Then
                            dicActualPrimaryKeyParts.Add(nRow, " " & sPrimaryValue & dataframe.Text)
                        Else
                            dicActualPrimaryKeyParts.Add(nRow, sPrimaryValue & dataframe.Text)
                        End If
                    Else
                        If dicActualPrimaryKeyParts.Count > 0 Then
                            dicActualPrimaryKeyParts.Add(nRow, " " & dataframe.Text)
                        Else
                            dicActualPrimaryKeyParts.Add(nRow, dataframe.Text)
                        End If
                    End If

                End If


            ' A check box is compared by the name of its CheckState value. When that name equals
            ' the stored REPORT_VALUE, nothing is queued.
            Case "Controls1.CheckBox"

                Dim dataframe As Control1.CheckBox
                dataframe = oControl

                If bNewData AndAlso dataframe.CheckState.ToString = oActualData.sReportValue Then
                    GoTo ControlDataSaveControlsChildren
                End If

                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)
                ' The state's name goes to REPORT_VALUE and its integer value goes to VALENCE, so
                ' both columns describe the same state.
                dbData.AddValue("REPORT_VALUE", dataframe.CheckState.ToString, True)
                dbData.AddValue("VALENCE", CInt(dataframe.CheckState).ToString, False)

                dbData.AddValue("REPORT_LONG_VALUE", "", True)

                dbData.AddValue("DELETED", "0", False)

                lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")

                ' Here and in the branches below, a skip to the label is used instead of an If
                ' block. It has the same effect: the Update is left out in insert-only mode.
                If bInsertOnly Then GoTo ControlDataSaveControlsChildren

                lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1, 3, 4, 8") & ";")


            ' The toggle switch is handled exactly like the check box, using its CheckState name
            ' and integer value.
            Case "Controls1.ToggleSwitch"

                Dim dataframe As Control1.ToggleSwitch
                dataframe = oControl

                If bNewData AndAlso dataframe.CheckState.ToString = oActualData.sReportValue Then
                    GoTo ControlDataSaveControlsChildren
                End If

                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)
                dbData.AddValue("REPORT_VALUE", dataframe.CheckState.ToString, True)
                dbData.AddValue("VALENCE", CInt(dataframe.CheckState).ToString, False)

                dbData.AddValue("REPORT_LONG_VALUE", "", True)

                dbData.AddValue("DELETED", "0", False)

                lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")

                If bInsertOnly Then GoTo ControlDataSaveControlsChildren

                lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1, 3, 4, 8") & ";")

            ' A radio button stores Checked.ToString, which is "True" or "False", with VALENCE 1
            ' or 0.
            Case "Controls1.RadioButton"
                Dim dataframe As Control1.RadioButton
                dataframe = oControl

                ' When the stored value already equals the current checked state, nothing is
                ' queued. This covers a stored "False" for an unchecked button too.
                If bNewData AndAlso dataframe.Checked.ToString = oActualData.sReportValue Then
                    GoTo ControlDataSaveControlsChildren
                End If

                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)
                dbData.AddValue("REPORT_VALUE", dataframe.Checked.ToString, True)
                If dataframe.Checked Then
                    dbData.AddValue("VALENCE", "1", False)
                Else
                    dbData.AddValue("VALENCE", "0", False)
                End If
                dbData.AddValue("REPORT_LONG_VALUE", "", True)

                dbData.AddValue("DELETED", "0", False)
                ' Only a checked button is written as a row. The values added above are unused for
                ' an unchecked one and are cleared on the next call.
                If dataframe.Checked Then
                    lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")


                    If bInsertOnly Then GoTo ControlDataSaveControlsChildren

                    lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1, 3, 4, 8") & ";")
                Else

                    ' In insert-only mode an unchecked button queues nothing. Otherwise its row is
                    ' removed by a DELETE statement.
                    If bInsertOnly Then GoTo ControlDataSaveControlsChildren

                    ' The DELETE is built as literal SQL, with every single quote doubled, and it
                    ' matches on GROUP_ID, REPORT, GROUP_NAME and NAME. The schema prefix follows
                    ' the same rule as the table name at the top.
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        lstUpdate.Add("DELETE FROM " & ReportDatabaseSchema & ".REPORT WHERE GROUP_ID = '" & Replace(ActualGuid, "'", "''") & "' AND REPORT = '" & Replace(Me.Report, "'", "''") & "' AND GROUP_NAME = '" & Replace(GroupName, "'", "''") & "' AND NAME = '" & Replace(dataframe.Name, "'", "''") & "';")
                    Else
                        lstUpdate.Add("DELETE FROM REPORT WHERE GROUP_ID = '" & Replace(ActualGuid, "'", "''") & "' AND REPORT = '" & Replace(Me.Report, "'", "''") & "' AND GROUP_NAME = '" & Replace(GroupName, "'", "''") & "' AND NAME = '" & Replace(dataframe.Name, "'", "''") & "';")
                    End If
                End If

            Case "Controls1.PushButton"

            ' Numeric up-down values are saved as their display text, with VALENCE "0" and no long
            ' value.
            Case "Controls1.NumericUpDown"

                Dim dataframe As Control1.NumericUpDown
                dataframe = oControl

                If bNewData AndAlso dataframe.Text = oActualData.sReportValue Then
                    GoTo ControlDataSaveControlsChildren
                End If

                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)
                dbData.AddValue("REPORT_VALUE", dataframe.Text, True)
                dbData.AddValue("VALENCE", "0", False)

                dbData.AddValue("REPORT_LONG_VALUE", "", True)

                dbData.AddValue("DELETED", "0", False)

                lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")

                If bInsertOnly Then GoTo ControlDataSaveControlsChildren

                lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1, 3, 4, 8") & ";")


            ' Date pickers save their display Text, so the stored value follows the control's
            ' current text format.
            Case "Controls1.DateTimePicker"

                Dim dataframe As Control1.DateTimePicker
                dataframe = oControl

                If bNewData AndAlso dataframe.Text = oActualData.sReportValue Then
                    GoTo ControlDataSaveControlsChildren
                End If

                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)
                dbData.AddValue("REPORT_VALUE", dataframe.Text, True)
                dbData.AddValue("VALENCE", "0", False)

                dbData.AddValue("REPORT_LONG_VALUE", "", True)

                dbData.AddValue("DELETED", "0", False)

                lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")

                If Not bInsertOnly Then
                    lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1, 3, 4, 8") & ";")
                End If

                ' Key text is accumulated per row as in the data field branch, so a date picker
                ' can be part of a composite key.
                If dicActualPrimaryKey.ContainsKey(dataframe.Name) Then
                    Dim nRow As Integer = dicActualPrimaryKey(dataframe.Name)
                    Dim sPrimaryValue As String
                    If dicActualPrimaryKeyParts.ContainsKey(nRow) Then
                        sPrimaryValue = dicActualPrimaryKeyParts(nRow)
                        dicActualPrimaryKeyParts.Remove(nRow)
                        If dicActualPrimaryKeyParts.Count > 0 Then
                            dicActualPrimaryKeyParts.Add(nRow, " " & sPrimaryValue & dataframe.Text)
                        Else
                            dicActualPrimaryKeyParts.Add(nRow, sPrimaryValue & dataframe.Text)
                        End If
                    Else
                        If dicActualPrimaryKeyParts.Count > 0 Then
                            dicActualPrimaryKeyParts.Add(nRow, " " & dataframe.Text)
                        Else
                            dicActualPrimaryKeyParts.Add(nRow, dataframe.Text)
                        End If
                    End If

                End If

            Case "Controls1.TabControl"

            Case "System.Windows.Forms.TabPage"

            ' Image boxes keep REPORT_VALUE empty. The image itself goes into REPORT_LONG_VALUE as
            ' Base64-encoded bytes.
            Case "Controls1.ImageBox"


                Dim dataframe As Control1.ImageBox
                dataframe = oControl

                dbData.AddValue("GROUP_ID", ActualGuid, True)
                dbData.AddValue("GROUP_NAME", GroupName, True)
                dbData.AddValue("REPORT", Me.Report, True)
                dbData.AddValue("NAME", dataframe.Name, True)
                dbData.AddValue("REPORT_VALUE", "", True)
                dbData.AddValue("VALENCE", "0", False)

                ' Only drag-and-drop image boxes that currently hold a bitmap are encoded. The
                ' Else branch handles the empty and non-drop cases.
                If dataframe.AllowDragDrop AndAlso Not dataframe.Bitmap Is Nothing Then
                    Dim bImageSizeChanged As Boolean = False
                    Dim bLongValueAdded As Boolean = False
                    If bSizeToFit Then       'Bild vom Original in die gewünschte Grösse in der PictureBox überführen
                        ' The image is resized only when it is taller or wider than the control.
                        ' Example: a 1200x800 bitmap in a 400x300 box is resized, and a 300x200
                        ' one is left as it is.
                        If dataframe.Bitmap.Height > dataframe.Size.Height OrElse dataframe.Bitmap.Width > dataframe.Size.Width Then
                            ' The resized bitmap replaces the control's own Bitmap, so the
                            ' displayed image changes too.
                            dataframe.Bitmap = ResizeImage(dataframe.Bitmap, dataframe.Size)
                            bImageSizeChanged = True
                        End If
                    End If
                    Try
                        Using mstream As New MemoryStream

                            ' The encoding follows SaveImageFormat: PNG when selected, and JPEG at
                            ' quality 100 for every other value.
                            If SaveImageFormat = PictureImageFormat.PNG Then
                                dataframe.Bitmap.Save(mstream, System.Drawing.Imaging.ImageFormat.Png)
                            Else
                                ' The encoder quality parameter needs an Int64 value, which is why
                                ' 100 is converted with CType.
                                Dim jgpEncodeParms As New System.Drawing.Imaging.EncoderParameters(1)
                                Dim jgpEncoder As System.Drawing.Imaging.Encoder = _
                                System.Drawing.Imaging.Encoder.Quality
                                Dim jgpEncodeParam As System.Drawing.Imaging.EncoderParameter = _
                                New System.Drawing.Imaging.EncoderParameter(jgpEncoder, CType(100, Int64))
                                jgpEncodeParms.Param(0) = jgpEncodeParam
                                Dim jgpInfo As System.Drawing.Imaging.ImageCodecInfo
                                jgpInfo = GetEncoder(System.Drawing.Imaging.ImageFormat.Jpeg)
                                dataframe.Bitmap.Save(mstream, jgpInfo, jgpEncodeParms)
                            End If


                            ' A resized image is always written, without a comparison against the
                            ' stored value.
                            If bSizeToFit AndAlso bImageSizeChanged Then
                                dbData.AddValue("REPORT_LONG_VALUE", Crypt.Base64EncodeBinary(mstream.ToArray), True)
                                bLongValueAdded = True
                            End If


                            ' With format switching on and no resize, the stored image is read
                            ' back to decide whether its format already matches SaveImageFormat.
                            If bChangePictureImageFormat AndAlso Not bImageSizeChanged Then
                                Using pictureData As New Database(tConnection, "")
                                    Dim sRead() As String = Nothing
                                    Dim sSql As String
                                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                                        pictureData.DataTableName = ReportDatabaseSchema & ".REPORT"
                                        sSql = "SELECT REPORT_LONG_VALUE " & _
                              "FROM " & ReportDatabaseSchema & ".REPORT "
                                    Else
                                        pictureData.DataTableName = "REPORT"
                                        sSql = "SELECT REPORT_LONG_VALUE " & _
                              "FROM REPORT "
                                    End If
                                    ' The query uses the same quote doubling as the DELETE above
                                    ' and reads only rows not marked DELETED. The result string
                                    ' from SqlDataSet goes into sInternError.
                                    sInternError = pictureData.SqlDataSet(sSql & _
                               "WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND GROUP_ID ='" & Replace(ActualGuid, "'", "''") & _
                               "' AND [NAME] ='" & Replace(dataframe.Name, "'", "''") & "' AND DELETED = 0 ")
                                    ' Row 0 is read into sRead, and its first element holds
                                    ' REPORT_LONG_VALUE.
                                    pictureData.GetDataRow(sRead, 0)

                                    ' An empty stored value adds nothing here. The decision is
                                    ' then left to the change flags below.
                                    If sRead(0) Is Nothing OrElse sRead(0).Length = 0 Then

                                    Else
                                        Dim imageObj As Byte() = Crypt.Base64DecodeBinary(sRead(0))
                                        Dim bPngAtDatabase As Boolean = False

                                        ' Stored data of 10 bytes or fewer is not inspected, and
                                        ' nothing is added for it.
                                        If imageObj.Length > 10 Then
                                            ' The first eight bytes are compared with a fixed
                                            ' sequence, and a match sets bPngAtDatabase.
                                            If imageObj(0) = 137 AndAlso _
                                            imageObj(1) = 80 AndAlso imageObj(2) = 78 AndAlso _
                                            imageObj(3) = 71 AndAlso imageObj(4) = 13 AndAlso _
                                            imageObj(5) = 10 AndAlso imageObj(6) = 26 AndAlso _
                                            imageObj(7) = 10 Then
                                                bPngAtDatabase = True
                                            End If

                                            ' When the stored format and the chosen format agree,
                                            ' writing is suppressed. Only a mismatch stores the
                                            ' newly encoded bytes.
                                            If bPngAtDatabase AndAlso SaveImageFormat = PictureImageFormat.PNG Then
                                                bWriteToDatabase = False
                                            ElseIf Not bPngAtDatabase AndAlso SaveImageFormat <> PictureImageFormat.PNG Then
                                                bWriteToDatabase = False
                                            Else
                                                dbData.AddValue("REPORT_LONG_VALUE", Crypt.Base64EncodeBinary(mstream.ToArray), True)
                                                bLongValueAdded = True
                                            End If
                                        End If
                                    End If


                                End Using

                            End If


                            ' Once a long value has been added, both change flags are reset so
                            ' that the same image is not treated as changed on a later save.
                            If bLongValueAdded Then
                                dataframe.DragDropImageChange = False
                                dataframe.CopyPasteImageChange = False
                            ElseIf bNewData Then
                                ' A drag-drop or paste change forces a write, even if the format
                                ' check above had cleared bWriteToDatabase.
                                If dataframe.DragDropImageChange OrElse dataframe.CopyPasteImageChange Then
                                    dataframe.DragDropImageChange = False
                                    dataframe.CopyPasteImageChange = False
                                    bWriteToDatabase = True
                                    dbData.AddValue("REPORT_LONG_VALUE", Crypt.Base64EncodeBinary(mstream.ToArray), True)
                                Else
                                    ' An unchanged image with format switching off is skipped.
                                    ' With switching on, the earlier result of the format check
                                    ' stands.
                                    If Not bChangePictureImageFormat Then
                                        bWriteToDatabase = False
                                    End If

                                End If
                            Else
                                ' With no stored record, the current image is always written.
                                dbData.AddValue("REPORT_LONG_VALUE", Crypt.Base64EncodeBinary(mstream.ToArray), True)
                            End If
                        End Using

                    Catch ex As Exception
                        ' If encoding fails, an already-empty stored value skips the row.
                        ' Otherwise REPORT_LONG_VALUE is cleared.
                        If bNewData AndAlso String.IsNullOrEmpty(oActualData.sLongValue) Then
                            bWriteToDatabase = False
                        Else
                            dbData.AddValue("REPORT_LONG_VALUE", "", True)
                        End If

                    End Try

                Else
                    ' A drop-enabled box without an image clears a stored image, or writes nothing
                    ' if the stored value is already empty. A box without drag-and-drop never
                    ' writes.
                    If dataframe.AllowDragDrop Then
                        If bNewData AndAlso String.IsNullOrEmpty(oActualData.sLongValue) Then
                            bWriteToDatabase = False
                        Else
                            dbData.AddValue("REPORT_LONG_VALUE", "", True)
                        End If
                    Else
                        bWriteToDatabase = False
                    End If
                End If

                ' The image branch checks the flag directly instead of jumping to the label,
                ' because several earlier paths can set or clear it.
                If bWriteToDatabase Then
                    dbData.AddValue("DELETED", "0", False)

                    lstUpdate.Add(dbData.Insert("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, True) & ";")

                    If Not bInsertOnly Then
                        lstUpdate.Add(dbData.Update("GROUP_ID, GROUP_NAME, Report, [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, DELETED", dbData.GetValueString, "1, 3, 4, 8") & ";")
                    End If
                End If

        End Select


' Every branch ends here, whether it wrote, skipped or was empty.
ControlDataSaveControlsChildren:

        If oControl.HasChildren Then

            ' The children are processed only after this control's statements are queued, so a
            ' parent's statements come before its children's in lstUpdate.
            ControlsDataSaveControls(oControl.Controls, bInsertOnly)

        End If

    End Sub

End Class
