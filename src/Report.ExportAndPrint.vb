' Exports stored report entries into the in-memory DataSet oExportDataSet, and prints or writes
' the report layout to a file. ExportData collects group ids, or takes the ones it is given, and
' queries each group's entries. For each group that has entries it appends one row to every export
' table and places each value in the cell that dicExportColumns maps it to. It raises
' ExportDataRow after each group. The print methods create a new DocumentPrinting, call
' HeaderAndFooter, set the font, fill the document and then print or write it before disposing it.
' PrintActualControl fills dicPrintlControlData, which ExportData also reads to find each entry's
' control type.
Option Explicit On
Option Strict On

Imports System.Math
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing

Partial Public Class Report
    Implements IDisposable


    ''' <summary>
    ''' Writes one row per group id into oExportDataSet. A missing or empty lstGui means every
    ''' distinct GROUP_ID, chosen by the deleted-data filter. sInternError ends up holding the
    ''' result of the most recent query.
    ''' </summary>
    Private Sub ExportData(Optional ByVal lstGui As List(Of String) = Nothing)
        ' Shared buffer filled by GetDataColumn for the group list and then by GetDataRow for each
        ' entry row.
        Dim sPraObj() As String = Nothing
        Dim sSqlStr As String
        ' X is a table index into oExportDataSet and Y is a column index in that table, both taken
        ' from dicExportColumns.
        Dim dataPoint As Point

        ' Clears the previous query result, error text and dicActualData so a repeated export
        ' starts from a clean state.
        dbData.ClearDataSet()
        sInternError = ""
        dicActualData.Clear()

        ' Only when no group ids are supplied does the method build its own list from the
        ' database.
        If lstGui Is Nothing OrElse lstGui.Count < 1 Then

            lstGui = New List(Of String)

            'get all GROUP_IDs
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                ' The schema prefix is used only when ReportDatabaseSchema holds non-blank text.
                dbData.DataTableName = ReportDatabaseSchema + ".REPORT"
                sSqlStr = "SELECT DISTINCT REPORT.GROUP_ID FROM " + ReportDatabaseSchema + ".REPORT "
            Else
                dbData.DataTableName = "REPORT"
                sSqlStr = "SELECT DISTINCT REPORT.GROUP_ID FROM REPORT "
            End If

            'search for primary keys
            If bPrimaryKey Then
                ' Adds PRIMARY_KEY to the select list and the LEFT JOIN. This happens before any
                ' WHERE clause is appended, so the join keeps its valid place in the SQL. Example
                ' result: "SELECT DISTINCT REPORT.GROUP_ID, REPORT_INDEX.PRIMARY_KEY FROM REPORT
                ' LEFT JOIN REPORT_INDEX ON (...)".
                sSqlStr = Replace(sSqlStr, "SELECT DISTINCT REPORT.GROUP_ID ", "SELECT DISTINCT REPORT.GROUP_ID, REPORT_INDEX.PRIMARY_KEY ") & " LEFT JOIN REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID) "
            End If

            'select deleted data yes or no
            Select Case Me.ExportDeletedData
                Case DeletedData.Yes
                    ' In this group query any nonzero DELETED value counts as deleted; Both adds
                    ' no filter.
                    sSqlStr = sSqlStr & " WHERE REPORT.DELETED <> 0 "
                Case DeletedData.No
                    sSqlStr = sSqlStr & " WHERE REPORT.DELETED = 0 "
                Case DeletedData.Both
                    'nothing to do
            End Select

            'search for primary keys
            If bPrimaryKey Then
                ' ORDER BY is appended last because it must follow the WHERE clause; it makes
                ' export rows follow primary-key order.
                sSqlStr = sSqlStr & " ORDER BY REPORT_INDEX.PRIMARY_KEY "
            End If

            sInternError = dbData.SqlDataSet(sSqlStr)

            ' Column 0 is GROUP_ID even when PRIMARY_KEY is selected as a second column, so only
            ' the ids go into lstGui.
            dbData.GetDataColumn(sPraObj, 0)
            lstGui.AddRange(sPraObj)

        End If


        ' Counts processed groups, including groups without entries, for the ExportDataRow
        ' progress event.
        Dim nRowCounter As Integer = 0
        For Each sGui As String In lstGui

            ' Each group runs its own query, so the previous group's rows are dropped first.
            dbData.ClearDataSet()
            'get data to active group_id
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                ' Single quotes in the report name and group id are doubled so they stay inside
                ' the SQL literals; for example a'b becomes a''b. Result columns are 0 NAME, 1
                ' REPORT_VALUE, 2 VALENCE, 3 REPORT_LONG_VALUE, 4 SUB_CONTROL_NAME.
                sSqlStr = "SELECT REPORT.[NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, SUB_CONTROL_NAME FROM " & ReportDatabaseSchema & ".REPORT LEFT JOIN " & ReportDatabaseSchema & ".REPORT_BASE ON (REPORT.[NAME] = REPORT_BASE.[NAME]) WHERE REPORT.REPORT ='" & Replace(Me.Report, "'", "''") + "' AND REPORT.GROUP_ID ='" & Replace(sGui, "'", "''") & "' "
            Else
                sSqlStr = "SELECT REPORT.[NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE, SUB_CONTROL_NAME FROM REPORT LEFT JOIN REPORT_BASE ON (REPORT.[NAME] = REPORT_BASE.[NAME]) WHERE REPORT.REPORT ='" & Replace(Me.Report, "'", "''") + "' AND REPORT.GROUP_ID ='" & Replace(sGui, "'", "''") & "' "
            End If

            'Select deleted data yes or no
            Select Case Me.ExportDeletedData
                Case DeletedData.Yes
                    ' Here deleted entries are matched by DELETED = 1 exactly.
                    sSqlStr = sSqlStr & " AND DELETED = 1 "
                Case DeletedData.No
                    sSqlStr = sSqlStr & " AND DELETED = 0 "
                Case DeletedData.Both
                    'nothing to do
            End Select

            sInternError = dbData.SqlDataSet(sSqlStr)

            ' A new row is added to every export table, but only for a group with entries, so all
            ' tables grow together. Every cell write below targets Rows.Count - 1, which is this
            ' group's row.
            If dbData.DataRowCount() > 0 Then
                For m As Integer = 0 To oExportDataSet.Tables.Count - 1
                    Dim oDataRow As DataRow = oExportDataSet.Tables(m).NewRow()
                    oExportDataSet.Tables(m).Rows.Add(oDataRow)
                Next
            End If

            ' Walks each stored entry of the current group.
            For i As Integer = 0 To dbData.DataRowCount() - 1

                Dim idmReportData As New INTERN_DATA
                dbData.GetDataRow(sPraObj, i)

                ' Copies the value, valence and long value out of the result row for the
                ' type-specific handling below.
                idmReportData.sReportValue = sPraObj(1)
                idmReportData.sValence = sPraObj(2)
                idmReportData.sLongValue = sPraObj(3)

                Dim cdmControlData As New CONTROL_DATA

                'check if the control in "dicPrintData" exist
                If Me.ExportColumns IsNot Nothing AndAlso Me.ExportColumns.Count > 0 AndAlso (Me.ExportColumns.ContainsKey(sPraObj(0)) OrElse Me.ExportColumns.ContainsKey(sPraObj(4))) OrElse _
                    Me.ExportColumns Is Nothing AndAlso dicPrintlControlData.ContainsKey(sPraObj(0)) OrElse _
                    Me.ExportColumns IsNot Nothing AndAlso Me.ExportColumns.Count = 0 AndAlso dicPrintlControlData.ContainsKey(sPraObj(0)) Then

                    ' AndAlso binds tighter than OrElse, so the entry qualifies in two ways. One:
                    ' ExportColumns has entries and contains its name or SUB_CONTROL_NAME. Two:
                    ' ExportColumns is Nothing or empty and the name is a known control. In both
                    ' cases the definition is looked up by the entry name, so that name must be in
                    ' dicPrintlControlData or the indexer throws KeyNotFoundException.
                    cdmControlData = dicPrintlControlData(sPraObj(0))

                    ' The entry's own name is tried first as a column key, then the control
                    ' definition's sub-control name.
                    If dicExportColumns.ContainsKey(sPraObj(0)) Then
                        dataPoint = dicExportColumns(sPraObj(0))
                    ElseIf Not String.IsNullOrEmpty(cdmControlData.sSubControlName) AndAlso dicExportColumns.ContainsKey(cdmControlData.sSubControlName) Then
                        dataPoint = dicExportColumns(cdmControlData.sSubControlName)
                    End If

                    'type of controls
                    Select Case cdmControlData.sControlType

                        'no data to export
                        Case "Controls1.Frame", _
                        "Controls1.Label", _
                        "Controls1.PushButton", _
                        "Controls1.TabControl", _
                        "System.Windows.Forms.TabPage", _
                        "Controls1.ImageBox"
                            'Nothing to do

                        'text export
                        Case "Controls1.DataField"
                            ' For a data field a non-blank long value wins. Otherwise, when
                            ' ExportIsoDate is set and sub-type 2 is present, the value is
                            ' converted to an ISO date. CInt throws if sControlSubType is not
                            ' numeric.
                            If Not String.IsNullOrWhiteSpace(idmReportData.sLongValue) Then
                                Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = ExtractLongText(idmReportData.sLongValue, Me.ExportRtfAsText, sPraObj(0))
                            ElseIf CInt(cdmControlData.sControlSubType) = 2 AndAlso Me.ExportIsoDate Then
                                Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = String2ISODate(idmReportData.sReportValue)
                            Else
                                ' Any exception from the assignment, such as the column rejecting
                                ' the value, is swallowed and the cell keeps its previous content.
                                Try
                                    Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sReportValue
                                Catch
                                End Try
                            End If

                        'richtextbox
                        Case "Controls1.RichTextBoxPrintCtrl"
                            ' A rich text box always exports its long value; ExportRtfAsText is
                            ' passed along to ExtractLongText.
                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = ExtractLongText(idmReportData.sLongValue, Me.ExportRtfAsText, sPraObj(0))
                        Case "Controls1.MaskedTextBox"
                            ' A masked text box uses the long value when present and otherwise the
                            ' short REPORT_VALUE.
                            If Not String.IsNullOrWhiteSpace(idmReportData.sLongValue) Then
                                Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = ExtractLongText(idmReportData.sLongValue, Me.ExportRtfAsText, sPraObj(0))
                            Else
                                Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sReportValue
                            End If

                        'combobox
                        Case "Controls1.ComboBox"
                            ' A combo box with a long value exports text from ExtractLongText,
                            ' passing an empty name, while the valence comes from VALENCE.
                            If Not String.IsNullOrWhiteSpace(idmReportData.sLongValue) Then
                                ' ExportValence chooses text, valence or both. With
                                ' TextAndValence, an entry "Color" writes its text to the cell
                                ' mapped by "Color" and its valence to the cell mapped by
                                ' "Color_Valence", if that key exists.
                                Select Case Me.ExportValence
                                    Case ValencesType.NoValence
                                        Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = ExtractLongText(idmReportData.sLongValue, Me.ExportRtfAsText, "")
                                    Case ValencesType.Valence
                                        Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sValence
                                    Case ValencesType.TextAndValence
                                        Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = ExtractLongText(idmReportData.sLongValue, Me.ExportRtfAsText, "")

                                        'write value in valence column
                                        If dicExportColumns.ContainsKey(sPraObj(0) & "_Valence") Then
                                            ' dataPoint is redirected to the valence column for
                                            ' the second write.
                                            dataPoint = dicExportColumns(sPraObj(0) & "_Valence")
                                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sValence
                                        End If

                                End Select
                            Else
                                ' Without a long value, REPORT_VALUE stands in for the text in the
                                ' same three ExportValence cases.
                                Select Case Me.ExportValence
                                    Case ValencesType.NoValence
                                        Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sReportValue
                                    Case ValencesType.Valence
                                        Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sValence
                                    Case ValencesType.TextAndValence
                                        Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sReportValue

                                        'write value in valence column
                                        If dicExportColumns.ContainsKey(sPraObj(0) & "_Valence") Then
                                            dataPoint = dicExportColumns(sPraObj(0) & "_Valence")
                                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sValence
                                        End If
                                End Select
                            End If

                        'checkbox 
                        Case "Controls1.CheckBox"
                            ' A check box exports VALENCE whatever ExportValence is set to; the
                            ' toggle switch below does the same.
                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sValence

                        'toggle switch
                        Case "Controls1.ToggleSwitch"
                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sValence

                        'option button
                        Case "Controls1.RadioButton"
                            ' A radio button exports from its control definition, not from the
                            ' stored value. sControlText is its text and sValueFormat its valence.
                            Select Case Me.ExportValence
                                Case ValencesType.NoValence
                                    Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = cdmControlData.sControlText
                                Case ValencesType.Valence
                                    Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = cdmControlData.sValueFormat
                                Case ValencesType.TextAndValence
                                    Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = cdmControlData.sControlText

                                    'write value in valence column
                                    If dicExportColumns.ContainsKey(cdmControlData.sSubControlName & "_Valence") Then
                                        ' The valence column key is built from sSubControlName
                                        ' rather than from the entry name.
                                        dataPoint = dicExportColumns(cdmControlData.sSubControlName & "_Valence")
                                        Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = cdmControlData.sValueFormat
                                    End If

                            End Select

                        Case "Controls1.NumericUpDown"
                            ' Numeric values are exported as stored.
                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sReportValue

                        Case "Controls1.DateTimePicker"
                            ' Without ExportIsoDate the raw value is written. With it, the
                            ' sub-type is read as a DateTimePickerFormat. Long and Short become
                            ' ISO dates, Time stays raw, and other formats get an ISO date plus
                            ' the long time.
                            If Me.ExportIsoDate Then
                                Select Case CType(CInt(cdmControlData.sControlSubType), DateTimePickerFormat)
                                    Case DateTimePickerFormat.Long, DateTimePickerFormat.Short
                                        If Not String.IsNullOrWhiteSpace(idmReportData.sReportValue) Then
                                            ' CDate parses the stored text using the current
                                            ' culture; blank values leave the cell untouched.
                                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = Date2ISODate(CDate(idmReportData.sReportValue))
                                        End If
                                    Case DateTimePickerFormat.Time
                                        If Not String.IsNullOrWhiteSpace(idmReportData.sReportValue) Then
                                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sReportValue
                                        End If
                                    Case Else
                                        ' If the value cannot be parsed as a date, the stored text
                                        ' is written unchanged instead.
                                        Try
                                            Dim dateTemp As Date = CDate(idmReportData.sReportValue)
                                            Dim sTempDateString As String = Date2ISODate(dateTemp)
                                            sTempDateString = sTempDateString & " " & LongTime2String(dateTemp)
                                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = sTempDateString
                                        Catch
                                            Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sReportValue
                                        End Try
                                End Select
                            Else
                                Me.oExportDataSet.Tables(dataPoint.X).Rows(Me.oExportDataSet.Tables(dataPoint.X).Rows.Count - 1).Item(dataPoint.Y) = idmReportData.sReportValue
                            End If


                    End Select

                End If

            Next

            ' Raised once per group id, including groups without entries, so listeners can compare
            ' nRowCounter with the number of groups.
            nRowCounter = nRowCounter + 1
            Dim evtRowInterval As New IntegerEventArgs
            evtRowInterval.nInteger = nRowCounter
            RaiseEvent ExportDataRow(Me, evtRowInterval)
        Next

    End Sub
    ''' <summary>
    ''' Plain wrapper over its backing field; the print methods assign this font to
    ''' oPrintDocument.tDocument.oFont before building content.
    ''' </summary>
    Public Property PrintFont As Font
        Get
            Return _PrintFont
        End Get
        Set(ByVal value As Font)
            _PrintFont = value
        End Set
    End Property
    Public Property PrintHeadlineFont As Font
        Get
            Return _PrintHeadlineFont
        End Get
        Set(ByVal value As Font)
            _PrintHeadlineFont = value
        End Set
    End Property
    Public Property PrintLogo As String
        Get
            Return _PrintLogo
        End Get
        Set(ByVal value As String)
            _PrintLogo = value
        End Set
    End Property
    Public Property PrintLogoPosition As TextAlign
        Get
            Return _PrintLogoPosition
        End Get
        Set(ByVal value As TextAlign)
            _PrintLogoPosition = value
        End Set
    End Property
    Public Property PrintLogoBackground As Boolean
        Get
            Return _PrintLogoBackground
        End Get
        Set(ByVal value As Boolean)
            _PrintLogoBackground = value
        End Set
    End Property
    Public Property PrintHeaderText As String
        Get
            Return _PrintHeaderText
        End Get
        Set(ByVal value As String)
            _PrintHeaderText = value
        End Set
    End Property
    Public Property PrintHeaderFont As Font
        Get
            Return _PrintHeaderFont
        End Get
        Set(ByVal value As Font)
            _PrintHeaderFont = value
        End Set
    End Property
    Public Property PrintHeaderPosition As TextAlign
        Get
            Return _PrintHeaderPosition
        End Get
        Set(ByVal value As TextAlign)
            _PrintHeaderPosition = value
        End Set
    End Property
    Public Property PrintFooterLine As Boolean
        Get
            Return _PrintFooterLine
        End Get
        Set(ByVal value As Boolean)
            _PrintFooterLine = value
        End Set
    End Property
    Public Property PrintFooterText As String
        Get
            Return _PrintFooterText
        End Get
        Set(ByVal value As String)
            _PrintFooterText = value
        End Set
    End Property
    Public Property PrintFooterFont As Font
        Get
            Return _PrintFooterFont
        End Get
        Set(ByVal value As Font)
            _PrintFooterFont = value
        End Set
    End Property
    Public Property PrintFooterPosition As TextAlign
        Get
            Return _PrintFooterPosition
        End Get
        Set(ByVal value As TextAlign)
            _PrintFooterPosition = value
        End Set
    End Property
    Public Property PrintTabNames As Boolean
        Get
            Return _PrintTabNames
        End Get
        Set(ByVal value As Boolean)
            _PrintTabNames = value
        End Set
    End Property


    ''' <summary>
    ''' Loads every control definition of Me.Report from REPORT_BASE into dicPrintlControlData,
    ''' keyed by NAME. Rows come ordered by PARENT, LOCATION_Y, LOCATION_X and CONTROL_SUB_TYPE. It
    ''' then walks the root frame's controls and calls PrintRowStore.
    ''' </summary>
    Private Sub PrintActualControl()
        Dim sPraObj() As String = Nothing
        Dim sSqlStr As String

        dbData.ClearDataSet()
        sInternError = ""
        ' The three print dictionaries are cleared so that a repeated print does not add duplicate
        ' keys.
        dicPrintlData.Clear()
        dicPrintlControlData.Clear()
        dicPrintlControlStructure.Clear()

        dbData.ClearDataSet()
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = ReportDatabaseSchema + ".REPORT_Base"
            sSqlStr = "SELECT [NAME], PARENT, CONTROL_TYPE, CONTROL_SUB_TYPE, CONTROL_APPEARANCE, LOCATION_X, LOCATION_Y, SIZE_WIDTH, SIZE_HEIGHT, ANCOR, CONTROL_TEXT, DEFAULT_VALUE, PRIMARY_KEY, PRIMARY_INDEX, MAX_LENGTH, MIN_VALUE, MAX_VALUE, VALUE_FORMAT, VALUE_SUB_FORMAT, CONTROL_SUB_TYPE2, FUNCTION1, FUNCTION2, BASE_DIRECTORY, SUB_CONTROL_NAME FROM " & ReportDatabaseSchema & ".REPORT_BASE " & _
                      "WHERE REPORT ='" + Replace(Me.Report, "'", "''") + "' ORDER BY PARENT, LOCATION_Y,LOCATION_X, CONTROL_SUB_TYPE"
        Else
            dbData.DataTableName = "REPORT_BASE"
            sSqlStr = "SELECT [NAME], PARENT, CONTROL_TYPE, CONTROL_SUB_TYPE, CONTROL_APPEARANCE, LOCATION_X, LOCATION_Y, SIZE_WIDTH, SIZE_HEIGHT, ANCOR, CONTROL_TEXT, DEFAULT_VALUE, PRIMARY_KEY, PRIMARY_INDEX, MAX_LENGTH, MIN_VALUE, MAX_VALUE, VALUE_FORMAT, VALUE_SUB_FORMAT, CONTROL_SUB_TYPE2, FUNCTION1, FUNCTION2, BASE_DIRECTORY, SUB_CONTROL_NAME FROM REPORT_BASE " & _
                      "WHERE REPORT ='" + Replace(Me.Report, "'", "''") + "' ORDER BY PARENT, LOCATION_Y,LOCATION_X, CONTROL_SUB_TYPE"
        End If
        ' Any error text from the query is appended to sInternError.
        sInternError = sInternError & dbData.SqlDataSet(sSqlStr)


        'get base_data
        For i As Integer = 0 To dbData.DataRowCount() - 1
            ' One definition per result row. A repeated NAME makes Dictionary.Add throw
            ' ArgumentException.
            Dim cdmControlData As New CONTROL_DATA

            ' Row columns follow the SELECT list: 0 NAME, 1 PARENT, which is not stored here, and
            ' 2 to 23 the definition fields in order.
            dbData.GetDataRow(sPraObj, i)
            cdmControlData.sControlType = sPraObj(2)
            cdmControlData.sControlSubType = sPraObj(3)
            cdmControlData.sControlApperance = sPraObj(4)
            ' CInt requires location, size and anchor to hold integers; an empty value throws
            ' InvalidCastException.
            cdmControlData.nLocationX = CInt(sPraObj(5))
            cdmControlData.nLocationY = CInt(sPraObj(6))
            cdmControlData.nSizeWidth = CInt(sPraObj(7))
            cdmControlData.nSizeHeight = CInt(sPraObj(8))
            cdmControlData.nAncor = CInt(sPraObj(9))
            cdmControlData.sControlText = sPraObj(10)
            cdmControlData.sDefaultValue = sPraObj(11)
            cdmControlData.sPrimaryKey = sPraObj(12)
            cdmControlData.sPrimaryKeyIndex = sPraObj(13)
            ' Unlike the columns above, an empty MAX_LENGTH is accepted and becomes 0 instead of
            ' reaching CInt.
            If sPraObj(14).Length = 0 Then
                cdmControlData.nMaxLength = 0
            Else
                cdmControlData.nMaxLength = CInt(sPraObj(14))
            End If
            cdmControlData.sMinValue = sPraObj(15)
            cdmControlData.sMaxValue = sPraObj(16)
            cdmControlData.sValueFormat = sPraObj(17)
            cdmControlData.sValueSubFormat = sPraObj(18)
            cdmControlData.sControlSubType2 = sPraObj(19)
            cdmControlData.sFunction1 = sPraObj(20)
            cdmControlData.sFunction2 = sPraObj(21)
            cdmControlData.sBaseDirectory = sPraObj(22)
            cdmControlData.sSubControlName = sPraObj(23)


            'store the data in local cdm
            dicPrintlControlData.Add(sPraObj(0), cdmControlData)
        Next

        ' Me.Root must be a Controls1.Frame, otherwise CType throws InvalidCastException.
        PrintActualControls(CType(Me.Root, Controls1.Frame).Controls)

        ' Runs only after every control of the root frame has been walked.
        PrintRowStore()


    End Sub

    ''' <summary>
    ''' Prints all report content to a maximized preview. The steps must run in this order:
    ''' configure the document, HeaderAndFooter, font, content, Print. nActualRowPosition is reset
    ''' to -1 at the start of each print. The document is disposed afterwards even though the field
    ''' still refers to it.
    ''' </summary>
    Public Function PrintActualData() As Boolean
        sInternError = ""
        nActualRowPosition = -1

        oPrintDocument = New DocumentPrinting

        With oPrintDocument
            'define the document
            .Preview = True
            .PreviewWindowState = FormWindowState.Maximized
            .DocumentName = ""
            .PrintPaperFoldings = True
            .PrintDocumentName = True
            .PrintPageNumber = True
            .PrintPrintingDate = True
            .PrintBorder = False
            .WindowsFormsWidth = Me.Root.Width
        End With

        HeaderAndFooter()

        ' The font is set after HeaderAndFooter and before any content is added.
        oPrintDocument.tDocument.oFont = Me.PrintFont

        PrintActualControl()

        oPrintDocument.Print()

        oPrintDocument.Dispose()

        Return True
    End Function
    ''' <summary>
    ''' Writes the report to sFile, with the target format chosen by its extension. It returns False
    ''' when the needed export support is unavailable. An unmatched extension writes nothing but
    ''' still returns True. The Finally block disposes the document on every path, including the
    ''' early returns.
    ''' </summary>
    Public Function PrintActualData(ByVal sFile As String) As Boolean
        sInternError = ""
        nActualRowPosition = -1

        oPrintDocument = New DocumentPrinting

        With oPrintDocument
            'define the document
            .Preview = True
            .PreviewWindowState = FormWindowState.Maximized
            .DocumentName = ""
            .PrintPaperFoldings = True
            .PrintDocumentName = True
            .PrintPageNumber = True
            .PrintPrintingDate = True
            .PrintBorder = False
            .WindowsFormsWidth = Me.Root.Width

        End With
        Try

        ' The extension is lowercased so upper-case extensions match these cases. Office, HTML and
        ' text targets set bFile and DisableShortText before the content is built; .xml, .pdf and
        ' others clear both.
        Select Case GetFileExtension(sFile).ToLower
            Case ".ods", ".xls", ".xlsx", ".html", ".txt"
                bFile = True
                oPrintDocument.DisableShortText = True
            Case Else
                bFile = False
                oPrintDocument.DisableShortText = False
        End Select

        HeaderAndFooter()

        oPrintDocument.tDocument.oFont = Me.PrintFont

        PrintActualControl()

        ' Every target except the capability-checked ones writes directly. Each check runs after
        ' the content has already been built.
        Select Case GetFileExtension(sFile).ToLower
            Case ".ods", ".xls", ".xlsx"
                ' Returning here still runs the Finally block, so the document is disposed.
                If Not oPrintDocument.CanPrintOffice() Then
                    Return False
                End If
                oPrintDocument.PrintToOffice(sFile)
            Case ".html"
                oPrintDocument.PrintToHtml(sFile)
            Case ".txt"
                oPrintDocument.PrintToText(sFile)
            Case ".xml"
                If Not oPrintDocument.CanPrintXsdXml() Then
                    Return False
                End If
                oPrintDocument.PrintToXsdXml(sFile)
            Case ".pdf"
                If Not oPrintDocument.CanPrintPdf() Then
                    Return False
                End If
                oPrintDocument.PrintToPdf(sFile)
        End Select
        Finally
            oPrintDocument.Dispose()
        End Try

        Return True
    End Function
    Public Function PrintData(ByVal nRow As Integer) As Boolean

        Return True
    End Function
    ''' <summary>
    ''' Prints only the entries of one group id. Content comes from PrintLoadControl with Root,
    ''' Report and sGuid instead of PrintActualControl. Unlike PrintActualData, it does not set
    ''' WindowsFormsWidth.
    ''' </summary>
    Public Function PrintData(ByVal sGuid As String) As Boolean
        sInternError = ""
        nActualRowPosition = -1

        oPrintDocument = New DocumentPrinting

        With oPrintDocument
            'define the document
            .Preview = True
            .PreviewWindowState = FormWindowState.Maximized
            .DocumentName = ""
            .PrintPaperFoldings = True
            .PrintDocumentName = True
            .PrintPageNumber = True
            .PrintPrintingDate = True
            .PrintBorder = False
        End With

        HeaderAndFooter()

        oPrintDocument.tDocument.oFont = Me.PrintFont

        'only controls of GuidID
        PrintLoadControl(Me.Root, Me.Report, sGuid)

        ' The preview shows only after the group's controls have been loaded; the document is
        ' disposed right after.
        oPrintDocument.Print()

        oPrintDocument.Dispose()

        Return True
    End Function


End Class
