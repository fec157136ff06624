' Builds the export schema by walking a form's control tree and, for each control that has print
' metadata, adding a typed column to the current export DataTable inside a shared DataSet. It
' relies on state shared across the Report class. dicPrintlControlData supplies per-control
' metadata, and ExportColumns can restrict which controls are exported. dicExportColumns maps each
' column name to a Point holding the table count and the column's position when it was added, so
' it records where each value belongs. oExportTable and oExportDataSet must exist before the first
' call, because columns are appended to them directly. ExportOversizeTable, ExportIsoDate and
' ExportValence control overflow tables, date column types and valence columns.
Imports System.Drawing.Printing

Partial Public Class Report
    Implements IDisposable


#Region "Export classes and dictionaries"

#End Region

    ''' <summary>
    ''' Handles one control, then passes its child collection to the ExportActualControls overload,
    ''' so the whole subtree is covered. A control with no entry in dicPrintlControlData is skipped
    ''' together with all of its children.
    ''' </summary>
    Private Sub ExportActualControls(ByVal oControl As System.Windows.Forms.Control)
#Region "Inits"
        Dim oControlData As CONTROL_DATA
        oControlData = Nothing
#End Region

        If dicPrintlControlData.ContainsKey(oControl.Name) Then
            oControlData = dicPrintlControlData.Item(oControl.Name)
            ' Filtering applies only when ExportColumns has entries. When it is Nothing or empty,
            ' every control with metadata gets a column.
            If Not (ExportColumns Is Nothing OrElse ExportColumns.Count < 1) Then
                ' A control passes the filter if either its own name or its sSubControlName is a
                ' key. This lets a radio button be selected by the sub-control name, which is the
                ' name its column uses below.
                If Not ExportColumns.ContainsKey(oControl.Name) AndAlso Not ExportColumns.ContainsKey(oControlData.sSubControlName) Then
                    ' A filtered-out container still has its children visited, so a listed control
                    ' inside an unlisted frame is still exported. The match uses the runtime
                    ' type's full name, so a subclass of these controls does not count as a
                    ' RadioButton.
                    If oControl.GetType().ToString <> "Controls1.RadioButton" AndAlso oControl.HasChildren Then
                        ExportActualControls(oControl.Controls)
                    End If
                    ' Leaving here skips both the column code and the child walk at the end of the
                    ' method, so children are not visited a second time.
                    Exit Sub
                End If
            End If
            Dim oDataColumn As System.Data.DataColumn
            ' Dispatch is on the exact full type name string. Frame, Label, PushButton, TabControl
            ' and TabPage add no column, but the child walk after this Select still runs for them.
            Select Case oControl.GetType().ToString
                Case "Controls1.Frame"
                Case "Controls1.Label"
                Case "Controls1.DataField"
                    'Start a new table if the current one is full
                    If ExportOversizeTable AndAlso oExportTable.Columns.Count > 255 Then
                        ' A new table starts only when ExportOversizeTable is set and the current
                        ' table already holds 256 or more columns. The suffix is computed before
                        ' the table is added. For example, with one table in the dataset, the new
                        ' table is named ExportTableName_3 and the dataset then holds two.
                        ' Replacing oExportTable sends every later column to the new table.
                        oExportTable = New System.Data.DataTable(ExportTableName + "_" + (oExportDataSet.Tables.Count + 2).ToString)
                        oExportDataSet.Tables.Add(oExportTable)
                    End If

                    ' sControlSubType is cast to eFieldType. Decimal, Int and Date get typed
                    ' columns, and every other field type is exported as a string.
                    Select Case CType(oControlData.sControlSubType, Controls1.DataField.eFieldType)
                        Case Controls1.DataField.eFieldType.Decimal
                            oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.Decimal"))
                        Case Controls1.DataField.eFieldType.Int
                            oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.Int32"))
                        Case Controls1.DataField.eFieldType.Date
                            ' With ExportIsoDate set, date fields become String columns, so dates
                            ' are held as text instead of DateTime values.
                            If ExportIsoDate = True Then
                                oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.String"))
                            Else
                                oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.DateTime"))
                            End If
                        Case Else
                            oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.String"))
                    End Select

                    ' This Exit Select leaves the outer Select. A name that is already registered
                    ' gets no second column and no duplicate dictionary key, but its children are
                    ' still visited.
                    If dicExportColumns.ContainsKey(oControl.Name) Then Exit Select
                    ' X is the number of tables in the dataset and Y is the column count before
                    ' the add. Registering first makes Y equal to the new column's index. For
                    ' example, with two tables and ten columns in the current one, the entry is
                    ' (2, 10) and the column lands at index 10.
                    dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                    oExportTable.Columns.Add(oDataColumn)
                Case "Controls1.RichTextBoxPrintCtrl"
                    'Start a new table if the current one is full
                    If ExportOversizeTable AndAlso oExportTable.Columns.Count > 255 Then
                        oExportTable = New System.Data.DataTable(ExportTableName + "_" + (oExportDataSet.Tables.Count + 2).ToString)
                        oExportDataSet.Tables.Add(oExportTable)
                    End If
                    ' Rich text controls export as a single string column named after the control.
                    ' The overflow, duplicate and registration steps are the same as for data
                    ' fields.
                    Dim oDataParent As System.Data.DataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.String"))
                    If dicExportColumns.ContainsKey(oControl.Name) Then Exit Select
                    dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                    oExportTable.Columns.Add(oDataParent)
                Case "Controls1.MaskedTextBox"
                    'Start a new table if the current one is full
                    If ExportOversizeTable AndAlso oExportTable.Columns.Count > 255 Then
                        oExportTable = New System.Data.DataTable(ExportTableName + "_" + (oExportDataSet.Tables.Count + 2).ToString)
                        oExportDataSet.Tables.Add(oExportTable)
                    End If
                    ' Masked text boxes are treated exactly like rich text controls: one string
                    ' column under the control name.
                    Dim oDataParent As System.Data.DataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.String"))
                    If dicExportColumns.ContainsKey(oControl.Name) Then Exit Select
                    dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                    oExportTable.Columns.Add(oDataParent)
                Case "Controls1.ComboBox"
                    ' Combo boxes with PrimayKeyList set produce no column, though their children
                    ' are still visited.
                    If Not CType(oControl, Controls1.ComboBox).PrimayKeyList Then
                        'Start a new table if the current one is full
                        If ExportOversizeTable AndAlso oExportTable.Columns.Count > 255 Then
                            oExportTable = New System.Data.DataTable(ExportTableName + "_" + (oExportDataSet.Tables.Count + 2).ToString)
                            oExportDataSet.Tables.Add(oExportTable)
                        End If

#Region "COMBOBOX WITH VALENCES"
                        ' ExportValence chooses the layout: text only, an Int32 valence only, or
                        ' both, with the valence column named by appending "_Valence". Exit Select
                        ' inside this block leaves only this inner Select.
                        Select Case ExportValence
                            Case ValencesType.NoValence
                                oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.String"))
                                If dicExportColumns.ContainsKey(oControl.Name) Then Exit Select
                                dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                                oExportTable.Columns.Add(oDataColumn)
                            Case ValencesType.Valence
                                oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.Int32"))
                                If dicExportColumns.ContainsKey(oControl.Name) Then Exit Select
                                dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                                oExportTable.Columns.Add(oDataColumn)
                            Case ValencesType.TextAndValence
                                oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.String"))
                                ' The text column is added only if missing, and the valence column
                                ' is then checked on its own. So if only one of the pair exists,
                                ' the other is still added. With one table of four columns, the
                                ' pair registers as (1, 4) and (1, 5).
                                If Not dicExportColumns.ContainsKey(oControl.Name) Then
                                    dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                                    oExportTable.Columns.Add(oDataColumn)
                                End If

                                oDataColumn = New System.Data.DataColumn(oControl.Name & "_Valence", System.Type.GetType("System.Int32"))
                                If dicExportColumns.ContainsKey(oControl.Name & "_Valence") Then Exit Select
                                dicExportColumns.Add(oControl.Name & "_Valence", New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                                oExportTable.Columns.Add(oDataColumn)
                        End Select
#End Region
                    End If
                Case "Controls1.CheckBox"
                    'Start a new table if the current one is full
                    If ExportOversizeTable AndAlso oExportTable.Columns.Count > 255 Then
                        oExportTable = New System.Data.DataTable(ExportTableName + "_" + (oExportDataSet.Tables.Count + 2).ToString)
                        oExportDataSet.Tables.Add(oExportTable)
                    End If
                    ' Check boxes are stored as Int16 columns.
                    oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.Int16"))
                    If dicExportColumns.ContainsKey(oControl.Name) Then Exit Select
                    dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                    oExportTable.Columns.Add(oDataColumn)
                Case "Controls1.ToggleSwitch"
                    'Start a new table if the current one is full
                    If ExportOversizeTable AndAlso oExportTable.Columns.Count > 255 Then
                        oExportTable = New System.Data.DataTable(ExportTableName + "_" + (oExportDataSet.Tables.Count + 2).ToString)
                        oExportDataSet.Tables.Add(oExportTable)
                    End If
                    ' Toggle switches use the same Int16 column as check boxes.
                    oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.Int16"))
                    If dicExportColumns.ContainsKey(oControl.Name) Then Exit Select
                    dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                    oExportTable.Columns.Add(oDataColumn)
                Case "Controls1.RadioButton"
                    'Start a new table if the current one is full
                    If ExportOversizeTable AndAlso oExportTable.Columns.Count > 255 Then
                        oExportTable = New System.Data.DataTable(ExportTableName + "_" + (oExportDataSet.Tables.Count + 2).ToString)
                        oExportDataSet.Tables.Add(oExportTable)
                    End If
#Region "RADIO BUTTON WITH VALENCES"
                    Select Case ExportValence
                        Case ValencesType.NoValence
                            ' Radio buttons are keyed by sSubControlName rather than by the
                            ' control's own name. Buttons sharing that name produce a single
                            ' column or pair: the first button registers it, and the rest hit the
                            ' duplicate check.
                            oDataColumn = New System.Data.DataColumn(oControlData.sSubControlName, System.Type.GetType("System.String"))
                            If dicExportColumns.ContainsKey(oControlData.sSubControlName) Then Exit Select
                            dicExportColumns.Add(oControlData.sSubControlName, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                            oExportTable.Columns.Add(oDataColumn)
                        Case ValencesType.Valence
                            oDataColumn = New System.Data.DataColumn(oControlData.sSubControlName, System.Type.GetType("System.Int32"))
                            If dicExportColumns.ContainsKey(oControlData.sSubControlName) Then Exit Select
                            dicExportColumns.Add(oControlData.sSubControlName, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                            oExportTable.Columns.Add(oDataColumn)
                        Case ValencesType.TextAndValence
                            oDataColumn = New System.Data.DataColumn(oControlData.sSubControlName, System.Type.GetType("System.String"))
                            If Not dicExportColumns.ContainsKey(oControlData.sSubControlName) Then
                                dicExportColumns.Add(oControlData.sSubControlName, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                                oExportTable.Columns.Add(oDataColumn)
                            End If
                            ' As with combo boxes, the "_Valence" column is checked independently
                            ' of the text column, so it takes the next index after the text column
                            ' when both are new.
                            oDataColumn = New System.Data.DataColumn(oControlData.sSubControlName & "_Valence", System.Type.GetType("System.Int32"))
                            If dicExportColumns.ContainsKey(oControlData.sSubControlName & "_Valence") Then Exit Select
                            dicExportColumns.Add(oControlData.sSubControlName & "_Valence", New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                            oExportTable.Columns.Add(oDataColumn)
                    End Select

#End Region
                ' Push buttons add no column.
                Case "Controls1.PushButton"
                Case "Controls1.NumericUpDown"
                    'Start a new table if the current one is full
                    If ExportOversizeTable AndAlso oExportTable.Columns.Count > 255 Then
                        oExportTable = New System.Data.DataTable(ExportTableName + "_" + (oExportDataSet.Tables.Count + 2).ToString)
                        oExportDataSet.Tables.Add(oExportTable)
                    End If
                    ' sControlSubType2 cast to eType selects Int32 only for the int value. Every
                    ' other spinner type becomes a Decimal column.
                    If CType(oControlData.sControlSubType2, Controls1.NumericUpDown.eType) = Controls1.NumericUpDown.eType.int Then
                        oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.Int32"))
                    Else
                        oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.Decimal"))
                    End If
                    If dicExportColumns.ContainsKey(oControl.Name) Then Exit Select
                    dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                    oExportTable.Columns.Add(oDataColumn)
                Case "Controls1.DateTimePicker"
                    'Start a new table if the current one is full
                    If ExportOversizeTable AndAlso oExportTable.Columns.Count > 255 Then
                        oExportTable = New System.Data.DataTable(ExportTableName + "_" + (oExportDataSet.Tables.Count + 2).ToString)
                        oExportDataSet.Tables.Add(oExportTable)
                    End If
                    ' The date picker follows the same ExportIsoDate rule as date data fields.
                    If ExportIsoDate = True Then
                        oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.String"))
                    Else
                        oDataColumn = New System.Data.DataColumn(oControl.Name, System.Type.GetType("System.DateTime"))
                    End If
                    If dicExportColumns.ContainsKey(oControl.Name) Then Exit Select
                    dicExportColumns.Add(oControl.Name, New Point(oExportDataSet.Tables.Count, oExportTable.Columns.Count))
                    oExportTable.Columns.Add(oDataColumn)
                ' Tab controls and tab pages add no column. Their pages and the controls on them
                ' are reached through the child walk after this Select.
                Case "Controls1.TabControl"
                Case "System.Windows.Forms.TabPage"
            End Select

            'Export the sub-controls as well
            If oControl.HasChildren Then ExportActualControls(oControl.Controls)
        End If
    End Sub

End Class
