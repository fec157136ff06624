' Part of the Report class that sizes the report's top-level window, checks key fields after
' editing, and runs script code attached to individual controls. Script code is wrapped in a
' header and footer stored as resources, compiled as Visual Basic at run time, and called with the
' report root and the control. The same file holds LZMA helpers that store text as Base64, loads
' the global hashing options, and handles disposal. It also builds the export DataSet, either from
' raw REPORT rows or from the REPORT_BASE control definitions. Most of the run-time paths only act
' while bEditable is False, and they write errors into sInternError.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.Web


Partial Public Class Report
    Implements IDisposable

#Region "Constructor and Destructor"

    ''' <summary>
    ''' Applies ReportSize to the outermost ancestor of Root, not to Root itself, so the whole
    ''' hosting window takes the report's size. Nothing happens unless both dimensions are positive.
    ''' A zero Size for MinimumSize or MaximumSize means no limit in Windows Forms. For example,
    ''' with ReportSize 800x600 and both flags set, the window is fixed at 800x600; with neither
    ''' flag set, it opens at 800x600 but can be resized freely.
    ''' </summary>
    Private Sub ResizeReport()
        If ReportSize.Height > 0 AndAlso ReportSize.Width > 0 Then
            Dim oMinimumSize As Size
            Dim oMaximumSize As Size
            If MinSizeIsReportSize Then oMinimumSize = ReportSize Else oMinimumSize = New Size(0, 0)
            If MaxSizeIsReportSize Then oMaximumSize = ReportSize Else oMaximumSize = New Size(0, 0)

            If Root IsNot Nothing Then
                Dim rbase As Control = Root
                ' Climbs the Parent chain until it reaches a control with no parent, which is
                ' normally the form.
                Do While rbase.Parent IsNot Nothing
                    rbase = rbase.Parent
                Loop

                If rbase IsNot Nothing Then
                    rbase.MinimumSize = oMinimumSize
                    rbase.MaximumSize = oMaximumSize
                    rbase.Size = ReportSize
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs after each primary key field is validated, but only when the report is not in edit
    ''' mode. It flags a blank key or a key that already exists on oLastKeyControl, because the
    ''' error provider always shows the icon on that last field, whichever key field was validated.
    ''' </summary>
    Private Sub Key_Validated(sender As Object, e As EventArgs)
        If Not bEditable Then
            If oFirstKeyControl IsNot Nothing Then
                GetPrimaryData()

                ' The last key field completes the key. Only here does a failed check send focus
                ' back to the first key field, so the user can correct it.
                If CType(sender, Control).Name = oLastKeyControl.Name Then
                    Dim sActualKey As String = GetActualPrimaryKey()
                    ' ExistPrimaryKey is evaluated before the blank test because of OrElse. A key
                    ' that exists and a blank key both enter this branch, and the inner test tells
                    ' them apart.
                    If ExistPrimaryKey() OrElse String.IsNullOrWhiteSpace(sActualKey) Then
                        oFirstKeyControl.Focus()

                        If String.IsNullOrWhiteSpace(sActualKey) Then
                            Try
                                ' With more than one key part the plural message is used,
                                ' otherwise the singular one. If reading dicActualPrimaryKey
                                ' throws, the Catch falls back to the singular message.
                                If dicActualPrimaryKey.Count > 1 Then
                                    errpError.SetError(oLastKeyControl, oLanguage.CT("Schlüsselfelder sind leer!"))
                                Else
                                    errpError.SetError(oLastKeyControl, oLanguage.CT("Schlüsselfeld ist leer!"))
                                End If

                            Catch

                                errpError.SetError(oLastKeyControl, oLanguage.CT("Schlüsselfeld ist leer!"))
                            End Try
                        Else
                            errpError.SetError(oLastKeyControl, oLanguage.CT("Schlüssel bereits vorhanden!"))
                            Exit Sub
                        End If
                    Else
                        ' The key is filled and unused, so any earlier error mark is cleared.
                        errpError.SetError(oLastKeyControl, "")
                        Exit Sub
                    End If
                Else
                    ' Same checks for a key field that is not the last one, but focus stays where
                    ' the user is.
                    Dim sActualKey As String = GetActualPrimaryKey()
                    If ExistPrimaryKey() OrElse String.IsNullOrWhiteSpace(sActualKey) Then
                        If String.IsNullOrWhiteSpace(sActualKey) Then
                            Try
                                If dicActualPrimaryKey.Count > 1 Then
                                    errpError.SetError(oLastKeyControl, oLanguage.CT("Schlüsselfelder sind leer!"))
                                Else
                                    errpError.SetError(oLastKeyControl, oLanguage.CT("Schlüsselfeld ist leer!"))
                                End If

                            Catch

                                errpError.SetError(oLastKeyControl, oLanguage.CT("Schlüsselfeld ist leer!"))
                            End Try
                        Else
                            errpError.SetError(oLastKeyControl, oLanguage.CT("Schlüssel bereits vorhanden!"))
                            Exit Sub
                        End If
                    Else
                        errpError.SetError(oLastKeyControl, "")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the script code of a validated control while the report is not editable. Validated is
    ''' raised first, and the code is then chosen from oControlInfo.oControl, so a handler that
    ''' replaces that control changes which control's code runs and which control is passed to the
    ''' script.
    ''' </summary>
    Private Sub Control_Validated(sender As Object, e As EventArgs)
        If Not bEditable Then
            Dim oControlInfo As New ControlEventArgs
            Dim sCodeF As String = ""

            oControlInfo.oControl = sender

            RaiseEvent Validated(Me, oControlInfo)

            ' Dispatches on the full type name, so subclasses of these controls match no case and
            ' run no code. Frames, panels, labels, push buttons, tab pages and image boxes never
            ' supply code here.
            Select Case oControlInfo.oControl.GetType.ToString
                Case "Controls1.Frame"
                Case "Controls1.Panel"
                Case "Controls1.Label"
                Case "Controls1.DataField"
                    sCodeF = CType(oControlInfo.oControl, Controls1.DataField).Code
                Case "Controls1.RichTextBoxPrintCtrl"
                    sCodeF = CType(oControlInfo.oControl, Controls1.RichTextBoxPrintCtrl).Code
                Case "Controls1.MaskedTextBox"
                    sCodeF = CType(oControlInfo.oControl, Controls1.MaskedTextBox).Code
                Case "Controls1.ComboBox"
                    Dim oComboBox As Controls1.ComboBox = CType(oControlInfo.oControl, Controls1.ComboBox)
                    ' This flag is reset on every validation of a combo box, before its code runs.
                    oComboBox.NoTextSearchPatch = False
                    sCodeF = oComboBox.Code

                    ' The flag is True only while LoadData runs for this combo box. A validation
                    ' raised during that load therefore skips the record switch instead of
                    ' starting another load.
                    If Not bLoadSelectedPrimaryKeyIndex Then
                        ' A primary key combo box switches the record only when a key is active
                        ' and the typed text is a known key in dicPrimaryKeys. The value stored
                        ' under that text is what LoadData receives.
                        If oComboBox.PrimayKeyList AndAlso dicActualPrimaryKey.Count > 0 AndAlso dicPrimaryKeys.ContainsKey(oComboBox.Text) Then
                            bLoadSelectedPrimaryKeyIndex = True
                            nSelectedPrimaryKeyIndex = oComboBox.SelectedIndex
                            LoadData(dicPrimaryKeys(oComboBox.Text))

                            ' The index captured before loading is put back and reported through
                            ' ActualRow. Index 0 is put back by neither step and raises no event.
                            If nSelectedPrimaryKeyIndex > 0 Then
                                oComboBox.SelectedIndex = nSelectedPrimaryKeyIndex
                                Dim oE As New IntegerEventArgs
                                oE.nInteger = nSelectedPrimaryKeyIndex
                                RaiseEvent ActualRow(Me, oE)
                            End If
                        ElseIf oComboBox.PrimayKeyList AndAlso nSelectedPrimaryKeyIndex >= 0 Then
                            Dim oE As New IntegerEventArgs
                            oE.nInteger = -1
                            RaiseEvent ActualRow(Me, oE)
                        End If

                        bLoadSelectedPrimaryKeyIndex = False
                    End If

                Case "Controls1.CheckBox"
                    sCodeF = CType(oControlInfo.oControl, Controls1.CheckBox).Code
                Case "Controls1.ToggleSwitch"
                    sCodeF = CType(oControlInfo.oControl, Controls1.ToggleSwitch).Code
                Case "Controls1.RadioButton"
                    sCodeF = CType(oControlInfo.oControl, Controls1.RadioButton).Code
                Case "Controls1.PushButton"
                Case "Controls1.NumericUpDown"
                    sCodeF = CType(oControlInfo.oControl, Controls1.NumericUpDown).Code
                Case "Controls1.DateTimePicker"
                    sCodeF = CType(oControlInfo.oControl, Controls1.DateTimePicker).Code
                Case "Controls1.TabControl"
                    sCodeF = CType(oControlInfo.oControl, Controls1.TabControl).Code
                Case "System.Windows.Forms.TabPage"
                Case "Controls1.ImageBox"
            End Select

            If Not String.IsNullOrWhiteSpace(sCodeF) Then
                ' The resource set name is the product name with its spaces removed plus
                ' ".ReportDynamic". For example, product "My App" reads "MyApp.ReportDynamic" from
                ' this assembly.
                Dim RM As New Resources.ResourceManager(Application.ProductName.Replace(" ", "") & ".ReportDynamic", Me.GetType.Assembly)
                Dim sResource As String
                Dim sCode As String

                ' Head and foot are stored Base64 encoded and compressed. The control's code is
                ' placed between them to form one compilable source text.
                sResource = RM.GetObject("DynamicHead")
                sCode = DecompressString(Base64DecodeBinary(sResource), False)
                sCode &= sCodeF
                sResource = RM.GetObject("DynamicFoot")
                sCode &= DecompressString(Base64DecodeBinary(sResource), False)

                ' The generated method receives the report root and the validated control, in that
                ' order.
                Dim objParam() As Object = {Root, oControlInfo.oControl}
                Dim sWithout As String() = Nothing

                Try
                    Dim oAs As System.Reflection.Assembly = CodeGeneration(sCode, eCompilerType.VisualBasic, sWithout)

                    ' A null assembly means compilation failed. The diagnostics from
                    ' CodeGenerationTestCode are shown either in a TextViewer dialog or in a plain
                    ' message box, and no code runs.
                    If oAs Is Nothing Then
                        If CodeGenerationTextViewerErrorMessage Then
                            Using oTextViewer As New TextViewer(oLanguage.Style, CodeGenerationTestCode(sCode, eCompilerType.VisualBasic, sWithout), oLanguage.CT("Compilerfehler"), True)
                                oTextViewer.ShowDialog()
                            End Using
                        Else
                            MessageBox.Show(CodeGenerationTestCode(sCode, eCompilerType.VisualBasic, sWithout))
                        End If
                    Else
                        ' Calls DynamicCode on the ReportPart type of the freshly compiled
                        ' assembly.
                        CodeGenerationCallFunction("ReportPart", "DynamicCode", objParam, oAs, Nothing)
                    End If
                Catch ex As Exception
                    ' Any exception from compiling or running replaces sInternError rather than
                    ' adding to it.
                    sInternError = ex.ToString
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same compile-and-run path as Control_Validated, but for any control and without raising
    ''' Validated or the combo box record logic. It returns False only when compiling or running
    ''' throws. A compile failure that only shows diagnostics, a control with no code, and edit mode
    ''' all return True.
    ''' </summary>
    Private Function ControlExecuteFunction(oControl As Control) As Boolean
        If Not bEditable Then
            Dim sCodeF As String = ""

            Select Case oControl.GetType.ToString
                Case "Controls1.Frame"
                Case "Controls1.Panel"
                Case "Controls1.Label"
                Case "Controls1.DataField"
                    sCodeF = CType(oControl, Controls1.DataField).Code
                Case "Controls1.RichTextBoxPrintCtrl"
                    sCodeF = CType(oControl, Controls1.RichTextBoxPrintCtrl).Code
                Case "Controls1.MaskedTextBox"
                    sCodeF = CType(oControl, Controls1.MaskedTextBox).Code
                Case "Controls1.ComboBox"
                    sCodeF = CType(oControl, Controls1.ComboBox).Code
                Case "Controls1.CheckBox"
                    sCodeF = CType(oControl, Controls1.CheckBox).Code
                Case "Controls1.ToggleSwitch"
                    sCodeF = CType(oControl, Controls1.ToggleSwitch).Code
                Case "Controls1.RadioButton"
                    sCodeF = CType(oControl, Controls1.RadioButton).Code
                Case "Controls1.PushButton"
                Case "Controls1.NumericUpDown"
                    sCodeF = CType(oControl, Controls1.NumericUpDown).Code
                Case "Controls1.DateTimePicker"
                    sCodeF = CType(oControl, Controls1.DateTimePicker).Code
                Case "Controls1.TabControl"
                    sCodeF = CType(oControl, Controls1.TabControl).Code
                Case "System.Windows.Forms.TabPage"
                Case "Controls1.ImageBox"
            End Select

            If Not String.IsNullOrWhiteSpace(sCodeF) Then
                Dim RM As New Resources.ResourceManager(Application.ProductName.Replace(" ", "") & ".ReportDynamic", Me.GetType.Assembly)
                Dim sResource As String
                Dim sCode As String

                sResource = RM.GetObject("DynamicHead")
                sCode = DecompressString(Base64DecodeBinary(sResource), False)
                sCode &= sCodeF
                sResource = RM.GetObject("DynamicFoot")
                sCode &= DecompressString(Base64DecodeBinary(sResource), False)

                Dim objParam() As Object = {Root, oControl}
                Dim sWithout As String() = Nothing

                Try
                    Dim oAs As System.Reflection.Assembly = CodeGeneration(sCode, eCompilerType.VisualBasic, sWithout)

                    If oAs Is Nothing Then
                        If CodeGenerationTextViewerErrorMessage Then
                            Using oTextViewer As New TextViewer(oLanguage.Style, CodeGenerationTestCode(sCode, eCompilerType.VisualBasic, sWithout), oLanguage.CT("Compilerfehler"), True)
                                oTextViewer.ShowDialog()
                            End Using
                        Else
                            MessageBox.Show(CodeGenerationTestCode(sCode, eCompilerType.VisualBasic, sWithout))
                        End If
                    Else
                        CodeGenerationCallFunction("ReportPart", "DynamicCode", objParam, oAs, Nothing)
                    End If
                Catch ex As Exception
                    sInternError = ex.ToString
                    Return False
                End Try
            End If
        End If

        Return True
    End Function

#End Region

#Region "Functions"

    ''' <summary>
    ''' Reverses EncodeLZMA. The decoded bytes hold 5 bytes of LZMA coder properties, then the
    ''' uncompressed length as an 8-byte little-endian Int64, then the compressed stream. The output
    ''' is read as UTF-8.
    ''' </summary>
    Private Function DecodeLZMA(sCompressInput As String) As String
        Dim LZMA As New SevenZip.Compression.LZMA.Decoder
        Dim Msi As New IO.MemoryStream
        Dim Mso As New IO.MemoryStream
        Dim btData As Byte() = Base64DecodeBinary(sCompressInput)

        Msi.Write(btData, 0, btData.Length)
        Msi.Position = 0

        Dim btKey(5) As Byte
        Msi.Read(btKey, 0, 5)
        Dim btLength(8) As Byte
        Msi.Read(btLength, 0, 8)
        Dim nLength As Long = BitConverter.ToInt64(btLength, 0)

        LZMA.SetDecoderProperties(btKey)
        ' The decoder reads the compressed stream straight after the 13 header bytes and stops
        ' once nLength output bytes are written.
        LZMA.Code(Msi, Mso, Msi.Length, nLength, Nothing)

        ' MemoryStream.ToArray still works after Close, but here the text is taken before the
        ' stream is closed anyway.
        Dim sText As String = System.Text.Encoding.UTF8.GetString(Mso.ToArray)

        Mso.Flush()
        Mso.Close()

        Return sText
    End Function

    ''' <summary>
    ''' Writes the text as UTF-8 through a StreamWriter and compresses it. The header layout is the
    ''' one DecodeLZMA expects: coder properties, then the 8-byte uncompressed length taken from
    ''' Msi.Length, then the data.
    ''' </summary>
    Private Function EncodeLZMA(sText As String) As String
        Dim LZMA As New SevenZip.Compression.LZMA.Encoder
        Dim Msi As New IO.MemoryStream
        Dim Mso As New IO.MemoryStream

        Using oStream As New IO.StreamWriter(Msi)
            oStream.Write(sText)
            oStream.Flush()
            ' The writer must be flushed and the stream rewound before encoding. Otherwise
            ' Msi.Length would miss buffered text and the encoder would start reading at the end.
            Msi.Position = 0

            LZMA.WriteCoderProperties(Mso)
            Mso.Write(BitConverter.GetBytes(Msi.Length), 0, 8)
            ' An expected output size of -1 lets the encoder produce as much as it needs.
            LZMA.Code(Msi, Mso, Msi.Length, -1, Nothing)

            Mso.Flush()
            Mso.Close()
        End Using

        ' ToArray is taken after Mso.Close, which MemoryStream allows. Disposing the writer also
        ' closes Msi.
        Return Base64EncodeBinary(Mso.ToArray)
    End Function

#End Region

#Region "LoadOptions"

    ''' <summary>
    ''' Reads the key file, salt and hash round count from the global options of tConnection. Each
    ''' read passes an empty string as its default.
    ''' </summary>
    Private Sub LoadGlobalReportOptions()
        'GlobalOptions
        KeyFile = GetOption(tConnection, "Keyfile", Functions2.OptionType.Option_Global, "", Nothing, "")
        Salt = GetOption(tConnection, "Salt", Functions2.OptionType.Option_Global, "", Nothing, "")

        Dim nHash As Integer = 0
        ' HashRounds only changes when the option parses as an Integer. For example, "1000" sets
        ' it, while "" or "abc" keeps the current value.
        If Integer.TryParse(GetOption(tConnection, "Rounds", Functions2.OptionType.Option_Global, "", Nothing, ""), nHash) Then HashRounds = nHash
    End Sub

#End Region

#Region "Dispose"

    ''' <summary>
    ''' Managed members are released only on an explicit Dispose. bDisposed is set on every call, so
    ''' later calls do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(bDisposing As Boolean)
        If Not bDisposed Then
            If bDisposing Then
                dbData?.Dispose()
                oLanguage?.Dispose()
                ofdLoad?.Dispose()
                ofdSave?.Dispose()
                oLanguage?.Dispose()
                errpError?.Dispose()
            End If


        End If
        bDisposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' No finalizer work is needed after an explicit dispose, so finalization is suppressed.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

#Region "Export"

    Property ExportTableName As String
        Get
            Return _ExportTableName
        End Get
        Set(value As String)
            _ExportTableName = value
        End Set
    End Property

    Property ExportDataFormatRaw As Boolean
        Get
            Return _ExportDataFormatRaw
        End Get
        Set(value As Boolean)
            _ExportDataFormatRaw = value
        End Set
    End Property

    Property ExportValence As ValencesType
        Get
            Return _ExportValence
        End Get
        Set(value As ValencesType)
            _ExportValence = value
        End Set
    End Property

    Property ExportOversizeTable As Boolean
        Get
            Return _ExportOversizeTable
        End Get
        Set(value As Boolean)
            _ExportOversizeTable = value
        End Set
    End Property

    Property ExportIsoDate As Boolean
        Get
            Return _ExportIsoDate
        End Get
        Set(value As Boolean)
            _ExportIsoDate = value
        End Set
    End Property

    Property ExportRawData As Boolean
        Get
            Return _ExportRawData
        End Get
        Set(value As Boolean)
            _ExportRawData = value
        End Set
    End Property

    Property ExportDeletedData As DeletedData
        Get
            Return _ExportDeletedData
        End Get
        Set(value As DeletedData)
            _ExportDeletedData = value
        End Set
    End Property

    Property ExportRtfAsText As Boolean
        Get
            Return _ExportRtfAsText
        End Get
        Set(value As Boolean)
            _ExportRtfAsText = value
        End Set
    End Property

    ''' <summary>
    ''' Column mapping for the export, keyed and valued by strings. It is separate from
    ''' dicExportColumns, which CreateExportDataSet clears on each call.
    ''' </summary>
    Property ExportColumns As Dictionary(Of String, String)
        Get
            Return _ExportColumns
        End Get
        Set(value As Dictionary(Of String, String))
            _ExportColumns = value
        End Set
    End Property

    ''' <summary>
    ''' Replaced by every call to CreateExportDataSet. It stays Nothing until the first call.
    ''' </summary>
    ReadOnly Property ExportDataSet As DataSet
        Get
            Return oExportDataSet
        End Get
    End Property

    ''' <summary>
    ''' Builds a new export DataSet. In raw mode the DataSet comes from the REPORT query, and the
    ''' oExportTable created here is not added. Otherwise the control definitions are loaded and the
    ''' table is added and filled by ExportData. That fill uses lstSearch when bSearch is True and
    ''' Nothing otherwise.
    ''' </summary>
    Public Sub CreateExportDataSet(bSearch As Boolean)
        dicExportColumns.Clear()
        oExportDataSet = New DataSet
        oExportTable = New DataTable(ExportTableName)

        If ExportRawData Then
            ExportActualRawData()
        Else
            ExportActualControl()

            oExportDataSet.Tables.Add(oExportTable)

            If bSearch Then
                ExportData(lstSearch)
            Else
                ExportData(Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills dbData with rows from the REPORT table, prefixed with ReportDatabaseSchema when one is
    ''' set, and takes dbData's DataSet as the export result.
    ''' </summary>
    Private Sub ExportActualRawData()
        dbData.ClearDataSet()

        Dim sSqlReportQuery As String = ""
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = ReportDatabaseSchema & ".REPORT"
            sSqlReportQuery = "SELECT * FROM " & ReportDatabaseSchema & ".REPORT "

        Else
            dbData.DataTableName = "REPORT"
            sSqlReportQuery = "SELECT * FROM REPORT "
        End If

        dbData.DataTableName = "REPORT"

        ' Yes keeps only deleted rows (DELETED = 1), No keeps only rows with DELETED = 0, and Both
        ' adds no WHERE clause.
        Select Case ExportDeletedData
            Case DeletedData.Yes
                sSqlReportQuery &= " WHERE DELETED = 1 "
            Case DeletedData.No
                sSqlReportQuery &= " WHERE DELETED = 0 "
            Case DeletedData.Both
        End Select

        ' Query errors are appended to whatever sInternError already holds.
        sInternError &= dbData.SqlDataSet(sSqlReportQuery)
        oExportDataSet = dbData.GetDataSet
    End Sub

    ''' <summary>
    ''' Loads every REPORT_BASE row of this report into dicPrintlControlData, keyed by control NAME,
    ''' and then walks the live control tree below Root. The rows are ordered by parent, then
    ''' top-to-bottom, then left-to-right, then sub type, so each parent's children come out in
    ''' reading order.
    ''' </summary>
    Private Sub ExportActualControl()
        Dim sDataToPrint() As String = Nothing
        Dim sSqlCommand As String = ""

        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = ReportDatabaseSchema & ".REPORT_BASE"
            ' The report name goes into the SQL literal with each apostrophe doubled. For example,
            ' O'Neil becomes 'O''Neil'.
            sSqlCommand = "SELECT [NAME], PARENT, CONTROL_TYPE, CONTROL_SUB_TYPE, CONTROL_APPEARANCE, LOCATION_X, LOCATION_Y, SIZE_WIDTH, SIZE_HEIGHT, ANCOR, CONTROL_TEXT, DEFAULT_VALUE, PRIMARY_KEY, PRIMARY_INDEX, MAX_LENGTH, MIN_VALUE, MAX_VALUE, VALUE_FORMAT, VALUE_SUB_FORMAT, CONTROL_SUB_TYPE2, FUNCTION1, FUNCTION2, BASE_DIRECTORY, SUB_CONTROL_NAME FROM " & ReportDatabaseSchema & ".REPORT_BASE WHERE REPORT ='" & Me.Report.Replace("'", "''") & "' ORDER BY PARENT, LOCATION_Y,LOCATION_X, CONTROL_SUB_TYPE"
        Else
            dbData.DataTableName = "REPORT_BASE"
            sSqlCommand = "SELECT [NAME], PARENT, CONTROL_TYPE, CONTROL_SUB_TYPE, CONTROL_APPEARANCE, LOCATION_X, LOCATION_Y, SIZE_WIDTH, SIZE_HEIGHT, ANCOR, CONTROL_TEXT, DEFAULT_VALUE, PRIMARY_KEY, PRIMARY_INDEX, MAX_LENGTH, MIN_VALUE, MAX_VALUE, VALUE_FORMAT, VALUE_SUB_FORMAT, CONTROL_SUB_TYPE2, FUNCTION1, FUNCTION2, BASE_DIRECTORY, SUB_CONTROL_NAME FROM REPORT_BASE WHERE REPORT ='" & Me.Report.Replace("'", "''") & "' ORDER BY PARENT, LOCATION_Y,LOCATION_X, CONTROL_SUB_TYPE"
        End If

        dbData.ClearDataSet()
        ' The error text is reset here, unlike in the raw export, so only errors from this export
        ' remain.
        sInternError = ""
        dicPrintlData.Clear()
        dicPrintlControlData.Clear()
        dicPrintlControlStructure.Clear()

        'sqlQuery durchführen
        sInternError = sInternError & dbData.SqlDataSet(sSqlCommand)

        'Originaldaten auslesen und ablegen
        Dim nC As Integer
        ' The field indexes follow the column order of the SELECT: 0 is NAME, 1 is PARENT, and so
        ' on up to 23, SUB_CONTROL_NAME.
        For nC = 0 To dbData.DataRowCount - 1
            Dim oControlData As New CONTROL_DATA
            dbData.GetDataRow(sDataToPrint, nC)
            oControlData.sParent = sDataToPrint(1)
            oControlData.sControlType = sDataToPrint(2)
            oControlData.sControlSubType = sDataToPrint(3)
            oControlData.sControlApperance = sDataToPrint(4)
            ' CInt throws on an empty or non-numeric location, size or anchor value. Only
            ' MAX_LENGTH is allowed to be empty.
            oControlData.nLocationX = CInt(sDataToPrint(5))
            oControlData.nLocationY = CInt(sDataToPrint(6))
            oControlData.nSizeWidth = CInt(sDataToPrint(7))
            oControlData.nSizeHeight = CInt(sDataToPrint(8))
            oControlData.nAncor = CInt(sDataToPrint(9))
            oControlData.sControlText = sDataToPrint(10)
            oControlData.sDefaultValue = sDataToPrint(11)
            oControlData.sPrimaryKey = sDataToPrint(12)
            oControlData.sPrimaryKeyIndex = sDataToPrint(13)
            ' An empty MAX_LENGTH is stored as 0 instead of being converted.
            If sDataToPrint(14).Length = 0 Then
                oControlData.nMaxLength = 0
            Else
                oControlData.nMaxLength = CInt(sDataToPrint(14))
            End If
            oControlData.sMinValue = sDataToPrint(15)
            oControlData.sMaxValue = sDataToPrint(16)
            oControlData.sValueFormat = sDataToPrint(17)
            oControlData.sValueSubFormat = sDataToPrint(18)
            oControlData.sControlSubType2 = sDataToPrint(19)
            oControlData.sFunction1 = sDataToPrint(20)
            oControlData.sFunction2 = sDataToPrint(21)
            oControlData.sBaseDirectory = sDataToPrint(22)
            oControlData.sSubControlName = sDataToPrint(23)
            ' Dictionary.Add throws if two rows share the same NAME.
            dicPrintlControlData.Add(sDataToPrint(0), oControlData)
        Next

        ' Root must be a Controls1.Frame, or this cast throws an InvalidCastException.
        Dim oBaseFrame As Controls1.Frame = CType(Root, Controls1.Frame)

        ExportActualControls(oBaseFrame.Controls)
    End Sub

    ''' <summary>
    ''' Passes each direct child to the overload that takes a single control, which handles the rest
    ''' of the tree walk.
    ''' </summary>
    Private Sub ExportActualControls(oControls As Control.ControlCollection)
        For Each Control As Control In oControls
            ExportActualControls(Control)
        Next
    End Sub

#End Region

#Region "Event"

#End Region
End Class
