' Loads stored report values into the form's controls, keeps the primary-key dictionaries, deletes
' repeated rows from REPORT_INDEX, walks up the control tree to find tab containers, detaches
' event handlers and builds the database connection for a report file. Control loading reads
' dicActualData, keyed by control name, fills each control according to its runtime type, then
' recurses into child controls. InitConnection fills the shared tConnection and replaces dbData,
' which NextAutoIndex and HoldConnection then use, so it has to run before them. RemoveEvents
' works from the three handler lists and empties them once the handlers are removed.
Imports System.Data.SqlClient
Imports System.Drawing
Imports Controls1
Imports System.Windows.Forms
Imports System.Text.RegularExpressions


Partial Public Class Report
    Implements IDisposable
#Region "Declarations"
    'special field types
    'Database connection

    'Dynamic used controls
    'Control loading data
    'loading data
    'saving data

    'zoom factor richtextbox

    'for the first primary key listbox
#End Region

    ''' <summary>
    ''' Fills one control from its stored entry, then descends into its children, so nested
    ''' containers are loaded depth first. A control whose name has no entry in dicActualData gets
    ''' an entry with empty strings, so every branch below reads "" rather than Nothing.
    ''' </summary>
    Private Sub ControlLoadDataControls(ByVal oControl As Control)
        Dim tData As INTERN_DATA
        If dicActualData.ContainsKey(oControl.Name) Then
            tData = dicActualData(oControl.Name)
        Else
            tData = New INTERN_DATA With {.sReportValue = "", .sValence = "", .sLongValue = ""}
        End If
        ' Matches on the exact runtime type name, so a type derived from one of these controls
        ' falls through to no case. Frames, panels, labels, push buttons and tab containers carry
        ' no value, but they still reach the child recursion at the end.
        Select Case oControl.GetType.ToString
            Case "Controls1.Frame"
            Case "Controls1.Panel"
            Case "Controls1.Label"
                'if label
            Case "Controls1.DataField"
                Dim oControlNew As DataField = CType(oControl, DataField)
                'load long text before property sValue
                If Not String.IsNullOrWhiteSpace(tData.sLongValue) Then
                    oControlNew.Text = ExtractLongText(tData.sLongValue, False, oControlNew.Name)
                Else
                    oControlNew.Text = tData.sReportValue
                End If
                'Check if text is null and take default value
                If String.IsNullOrEmpty(oControlNew.Text) Then
                    ' Empty text is replaced by a zero that fits the field type. For example, an
                    ' INT or MONEY field with nothing stored shows "0", a FLOAT field "0.0" and a
                    ' Time field "00:00". Other field types stay empty.
                    Select Case oControlNew.FieldType
                        Case Controls1.DataField.eFieldType2.INT
                            oControlNew.Text = "0"
                        Case Controls1.DataField.eFieldType2.FLOAT
                            oControlNew.Text = "0.0"
                        Case Controls1.DataField.eFieldType2.MONEY
                            oControlNew.Text = "0"
                        Case Controls1.DataField.eFieldType2.Time
                            oControlNew.Text = "00:00"
                    End Select
                End If
                ' CInt of an empty or non-numeric valence throws. The exception is swallowed, so
                ' Valence keeps whatever value it had before.
                Try
                    oControlNew.Valence = CInt(tData.sValence)
                Catch
                End Try
            Case "Controls1.RichTextBoxPrintCtrl"
                Dim oControlRichText As RichTextBoxPrintCtrl = CType(oControl, RichTextBoxPrintCtrl)
                oControlRichText.Rtf = ExtractLongText(tData.sLongValue, True, oControlRichText.Name)
                ' A factor of 1 leaves the control's current zoom untouched. Exit Select jumps
                ' straight to the child recursion.
                If nZoomFactor = 1 Then
                    Exit Select
                End If
                oControlRichText.ZoomFactor = nZoomFactor
            Case "Controls1.MaskedTextBox"
                Dim oControlNew As Controls1.MaskedTextBox = CType(oControl, Controls1.MaskedTextBox)
                'load long text before property sValue
                If Not String.IsNullOrWhiteSpace(tData.sLongValue) Then
                    oControlNew.Text = ExtractLongText(tData.sLongValue, False, oControlNew.Name)
                Else
                    oControlNew.Text = tData.sReportValue
                End If
            Case "Controls1.ComboBox"
                Dim oControlNew As Controls1.ComboBox = CType(oControl, Controls1.ComboBox)
                'Only for "COMBO" field types 
                If Not String.IsNullOrWhiteSpace(tData.sLongValue) Then
                    oControlNew.Text = ExtractLongText(tData.sLongValue, False, oControlNew.Name)
                Else
                    oControlNew.Text = tData.sReportValue
                End If
                'check if primary key and set with first active primary key
                If oControlNew.PrimayKeyList AndAlso oPrimayKeyListControl IsNot Nothing Then
                    If String.IsNullOrEmpty(oPrimayKeyListControl.Text) Then
                        oPrimayKeyListControl.Text = GetActualPrimaryKey(ActualGuid)
                    End If
                End If
            Case "Controls1.CheckBox"
                Dim oControlNew As Controls1.CheckBox = CType(oControl, Controls1.CheckBox)
                Try
                    ' The valence is cast to CheckState, where 0 is Unchecked, 1 Checked and 2
                    ' Indeterminate. Empty or non-numeric text falls back to Unchecked.
                    oControlNew.CheckState = CType(CInt(tData.sValence), CheckState)
                Catch
                    oControlNew.CheckState = CheckState.Unchecked
                End Try
            Case "Controls1.ToggleSwitch"
                Dim oControlNew As ToggleSwitch = CType(oControl, ToggleSwitch)
                Try
                    oControlNew.CheckState = CType(CInt(tData.sValence), CheckState)
                Catch
                    oControlNew.CheckState = CheckState.Unchecked
                End Try
            Case "Controls1.RadioButton"
                Dim oControlNew As Controls1.RadioButton = CType(oControl, Controls1.RadioButton)
                ' Reset first so that a value CBool cannot convert, such as "", leaves the button
                ' unchecked instead of keeping its old state. Text such as "True" or a number
                ' converts.
                oControlNew.Checked = False
                Try
                    oControlNew.Checked = CBool(tData.sReportValue)
                Catch
                End Try
            Case "Controls1.PushButton"
            Case "Controls1.NumericUpDown"
                Dim oControlNew As Controls1.NumericUpDown = CType(oControl, Controls1.NumericUpDown)
                ' Unlike DataField, this branch sets no default, so an empty stored value is
                ' passed through as it is.
                oControlNew.Text = tData.sReportValue
            Case "Controls1.DateTimePicker"
                Dim oControlNew As Controls1.DateTimePicker = CType(oControl, Controls1.DateTimePicker)
                ' Any exception from assigning the text is swallowed, and the picker keeps its
                ' previous value.
                Try
                    oControlNew.Text = tData.sReportValue
                Catch
                End Try
            Case "Controls1.TabControl"
            Case "System.Windows.Forms.TabPage"
                'if tab page
            Case "Controls1.ImageBox"
                Dim oControlNew As ImageBox = CType(oControl, ImageBox)
                ' Only image boxes that allow drag and drop are loaded; any other image box is
                ' left as it was. The stored long value is Base64 text that is decoded to bytes
                ' and read as an image, and decoding or image errors clear the box.
                If oControlNew.AllowDragDrop Then
                    If String.IsNullOrEmpty(tData.sLongValue) Then
                        oControlNew.Clear()
                    Else
                        Try
                            ' convert to Image
                            Dim tmpFileStream As New System.IO.MemoryStream(Crypt.Base64DecodeBinary(tData.sLongValue))
                            ' The memory stream is not closed, which Image.FromStream needs for as
                            ' long as the image is in use.
                            oControlNew.Bitmap = CType(System.Drawing.Image.FromStream(tmpFileStream), System.Drawing.Bitmap)
                        Catch
                            oControlNew.Clear()
                        End Try
                    End If
                End If
        End Select
        ' Recursion goes through ControlsLoadDataControls, so containers with no case of their own
        ' still have their children filled.
        If oControl.HasChildren Then
            ControlsLoadDataControls(oControl.Controls)
        End If
    End Sub

    ''' <summary>
    ''' Resets all primary-key state. ClearActualPrimaryKey below empties only the parts dictionary
    ''' and keeps dicActualPrimaryKey, dicPrimaryKeys and bPrimaryKey.
    ''' </summary>
    Private Sub ClearPrimaryKeys()
        bPrimaryKey = False
        dicActualPrimaryKey.Clear()
        dicActualPrimaryKeyParts.Clear()
        dicPrimaryKeys.Clear()
    End Sub

    Private Sub ClearActualPrimaryKey()
        dicActualPrimaryKeyParts.Clear()
    End Sub

    Public Function CleanPrimayKeysTable() As Boolean
        Dim aReport() As String
        Dim sSql As String
        ' Each Database call returns its error text, which is appended here. The result is True
        ' only if every step returned an empty string.
        sInternError = ""
        ' Picks, for each PRIMARY_KEY and REPORT pair stored more than once without a foreign key,
        ' the oldest DATE_UPDATED, and the loop deletes the rows carrying that timestamp. A group
        ' of three rows with distinct timestamps loses one row per call, so it takes two calls to
        ' get down to one. Rows that all share one timestamp are left, so none is lost.
        sSql = "SELECT PRIMARY_KEY, REPORT, MIN(DATE_UPDATED) FROM REPORT_INDEX " & _
               "WHERE FOREIGN_KEY IS NULL OR FOREIGN_KEY = '' " & _
               "GROUP BY PRIMARY_KEY, REPORT HAVING COUNT(PRIMARY_KEY) > 1 AND MIN(DATE_UPDATED) < MAX(DATE_UPDATED)"
        ' Uses its own Database object on the same connection settings and disposes it at End
        ' Using, so dbData's current data set is not touched.
        Using dbIndex As New Database(tConnection, "REPORT_INDEX")
            sInternError &= dbIndex.SqlDataSet(sSql)
            For N As Integer = 0 To dbIndex.DataRowCount - 1
                ' Row fields arrive as strings: key, report, then the oldest timestamp. The
                ' timestamp goes back through CDate and SQLDateTimeString to get the database's
                ' literal form. Single quotes are doubled, so a key O'Neil becomes 'O''Neil'.
                sInternError &= dbIndex.GetDataRow(aReport, N)
                'delete doubles so that only one is left
                sInternError &= dbIndex.ExecuteSql("DELETE FROM REPORT_INDEX " & _
                                                   "WHERE PRIMARY_KEY = '" & Replace(aReport(0), "'", "''") & "' " & _
                                                   "AND (FOREIGN_KEY IS NULL OR FOREIGN_KEY = '') " & _
                                                   "AND REPORT = '" & Replace(aReport(1), "'", "''") & "' " & _
                                                   "AND DATE_UPDATED =" & dbIndex.SQLDateTimeString(CDate(aReport(2))))
            Next
        End Using
        Return sInternError = ""
    End Function

    ''' <summary>
    ''' Climbs the Parent chain one level per call until a parent's ToString starts with the
    ''' TabControl type name, and returns Nothing when the top is reached without a match.
    ''' </summary>
    Private Function GetNetTabControl(ByVal oChild As Control) As Control
        Dim oParent As Control = oChild.Parent
        If Not oParent Is Nothing AndAlso
            Not oParent.ToString.StartsWith("Controls1.TabControl") Then
            oParent = GetNetTabControl(oParent)
        Else
            Return oParent
        End If
        ' Passes the recursive result back up unchanged.
        Return oParent
    End Function

    ''' <summary>
    ''' Same climb as GetNetTabControl but matches the prefix "TabPage", which is how the WinForms
    ''' TabPage's ToString begins. For example, a field inside a panel on a tab page returns that
    ''' page after two steps.
    ''' </summary>
    Private Function GetNetTabPageControl(ByVal oChild As Control) As Control
        Dim oParent As Control = oChild.Parent
        If Not oParent Is Nothing AndAlso
            Not oParent.ToString.StartsWith("TabPage") Then
            oParent = GetNetTabPageControl(oParent)
        Else
            Return oParent
        End If
        Return oParent
    End Function

    ''' <summary>
    ''' Detaches the handlers that match each control type, then empties the three lists. Each block
    ''' has its own Try, so a failure in one list does not stop the others, though it ends the loop
    ''' for the rest of that list.
    ''' </summary>
    Private Sub RemoveEvents()
        ' first remove the click events
        Try
            ' Every element is treated as a PushButton, so an element of another type throws and
            ' ends this loop inside the Catch.
            For Each oControl As PushButton In oHandler
                RemoveHandler oControl.Click, AddressOf Button_Click
            Next
        Catch
        End Try

        Try
            For Each oControl As Control In oKeyValidatedHandler
                Select Case oControl.GetType.ToString
                    Case "Controls1.DataField"
                        Dim xControl As DataField = CType(oControl, DataField)
                        RemoveHandler xControl.Validated, AddressOf Key_Validated
                    Case "Controls1.MaskedTextBox"
                        Dim xControl As Controls1.MaskedTextBox = CType(oControl, Controls1.MaskedTextBox)
                        RemoveHandler xControl.Validated, AddressOf Key_Validated
                    Case "Controls1.ComboBox"
                        Dim xControl As Controls1.ComboBox = CType(oControl, Controls1.ComboBox)
                        RemoveHandler xControl.Validated, AddressOf Key_Validated
                    Case "Controls1.DateTimePicker"
                        Dim xControl As Controls1.DateTimePicker = CType(oControl, Controls1.DateTimePicker)
                        RemoveHandler xControl.Validated, AddressOf Key_Validated
                End Select
            Next
        Catch
        End Try

        Try
            ' The event removed depends on the type: Validated for text-like controls,
            ' CheckedChanged for check boxes, toggles and radio buttons, ValueChanged for numeric
            ' up-downs. A combo box loses both Validated and SelectedIndexChanged.
            For Each oControl As Control In oControlValidatedHandler
                Select Case oControl.GetType.ToString
                    Case "Controls1.DataField"
                        Dim xControl As DataField = CType(oControl, DataField)
                        RemoveHandler xControl.Validated, AddressOf Control_Validated
                    Case "Controls1.RichTextBoxPrintCtrl"
                        Dim xControl As RichTextBoxPrintCtrl = CType(oControl, RichTextBoxPrintCtrl)
                        RemoveHandler xControl.Validated, AddressOf Control_Validated
                    Case "Controls1.MaskedTextBox"
                        Dim xControl As Controls1.MaskedTextBox = CType(oControl, Controls1.MaskedTextBox)
                        RemoveHandler xControl.Validated, AddressOf Control_Validated
                    Case "Controls1.ComboBox"
                        Dim xControl As Controls1.ComboBox = CType(oControl, Controls1.ComboBox)
                        RemoveHandler xControl.Validated, AddressOf Control_Validated 'only for fixed fields (no free text)
                        RemoveHandler xControl.SelectedIndexChanged, AddressOf Control_Validated
                    Case "Controls1.CheckBox"
                        Dim xControl As Controls1.CheckBox = CType(oControl, Controls1.CheckBox)
                        RemoveHandler xControl.CheckedChanged, AddressOf Control_Validated
                    Case "Controls1.ToggleSwitch"
                        Dim xControl As ToggleSwitch = CType(oControl, ToggleSwitch)
                        RemoveHandler xControl.CheckedChanged, AddressOf Control_Validated
                    Case "Controls1.RadioButton"
                        Dim xControl As Controls1.RadioButton = CType(oControl, Controls1.RadioButton)
                        RemoveHandler xControl.CheckedChanged, AddressOf Control_Validated
                    Case "Controls1.NumericUpDown"
                        Dim xControl As Controls1.NumericUpDown = CType(oControl, Controls1.NumericUpDown)
                        RemoveHandler xControl.ValueChanged, AddressOf Control_Validated
                    Case "Controls1.DateTimePicker"
                        Dim xControl As Controls1.DateTimePicker = CType(oControl, Controls1.DateTimePicker)
                        RemoveHandler xControl.Validated, AddressOf Control_Validated
                    Case "Controls1.TabControl"
                        Dim xControl As Controls1.TabControl = CType(oControl, Controls1.TabControl)
                        RemoveHandler xControl.Validated, AddressOf Control_Validated
                End Select
            Next
        Catch
        End Try
        'control list
        Try
            ' The lists are emptied even for controls whose type matched no case, so afterwards
            ' they hold only controls registered after this call.
            oHandler.Clear()
        Catch
        End Try
        Try
            oKeyValidatedHandler.Clear()
        Catch
        End Try
        Try
            oControlValidatedHandler.Clear()
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Returns one more than the highest VALENCE stored for this report and name, querying the
    ''' schema-qualified REPORT table when ReportDatabaseSchema is set. For example, with stored
    ''' valences 1, 2 and 5 the result is 6.
    ''' </summary>
    Private Function NextAutoIndex(ByVal sAutoIndexName As String) As Integer
        Dim saData() As String = Nothing

        Dim sSql As String
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = ReportDatabaseSchema & ".REPORT"
            sSql = "SELECT MAX (VALENCE) + 1 FROM " & ReportDatabaseSchema & ".REPORT " &
                        "WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND NAME = '" & Replace(sAutoIndexName, "'", "''") & "'"
        Else
            dbData.DataTableName = "REPORT"
            sSql = "SELECT MAX (VALENCE) + 1 FROM REPORT " &
                        "WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND NAME = '" & Replace(sAutoIndexName, "'", "''") & "'"
        End If
        ' Clears dbData's data set and dicActualData as a side effect, so control values must be
        ' loaded again before ControlLoadDataControls is used.
        dbData.ClearDataSet()
        sInternError = ""
        dicActualData.Clear()
        sInternError = dbData.SqlDataSet(sSql)
        dbData.GetDataRow(saData, 0)
        ' When no rows match, MAX returns NULL and NULL + 1 stays NULL. That case, or a failed
        ' query that leaves saData as Nothing, ends here with 0, not 1.
        Try
            Return CInt(saData(0))
        Catch
            Return 0
        End Try
    End Function

    Private Sub HoldConnection(ByVal bHold As Boolean)
        dbData.HoldConnection = bHold
    End Sub
    ''' <summary>
    ''' Picks the database type from the extension without regard to case. .mdb and .accdb are
    ''' opened as Access with the password and an OLE DB provider string whose second flag differs
    ''' between them. .db3 and every other extension are opened as SQLite. Because tConnection is a
    ''' shared field and the SQLite branches do not reset sPassword or sProvider, values from an
    ''' earlier Access setup stay in it.
    ''' </summary>
    Private Function InitConnection(ByVal sFile As String, Optional ByVal sPassword As String = "") As Boolean
        Select Case GetFileExtension(sFile).ToLower
            Case ".mdb"
                'MS Access data
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                tConnection.bTrustedConnection = False
                ' Full logging is turned off only when ReducedLog is set and HFG is not. Then only
                ' timestamps are logged.
                If ReducedLog AndAlso Not HFG Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sPassword = sPassword
                tConnection.sProvider = GetOLEDBProviderString(True, False)
                dbData = New Database(tConnection, "")
            Case ".accdb"
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                tConnection.bTrustedConnection = False
                If ReducedLog AndAlso Not HFG Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sPassword = sPassword
                tConnection.sProvider = GetOLEDBProviderString(True, True)
                dbData = New Database(tConnection, "")
            Case ".db3"
                'SQLite
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                tConnection.bTrustedConnection = False
                If ReducedLog AndAlso Not HFG Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                dbData = New Database(tConnection, "")
            ' An unknown or missing extension is handled exactly like .db3.
            Case Else
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                tConnection.bTrustedConnection = False
                If ReducedLog AndAlso Not HFG Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                dbData = New Database(tConnection, "")
        End Select
        ' dbData has already been replaced at this point, so a False result still leaves a new
        ' Database object pointing at the missing file.
        Return ExistFile(sFile)
    End Function

    ''' <summary>
    ''' Same setup as the overload above, so a change to any branch has to be repeated there. Here
    ''' the result depends on bNewFile.
    ''' </summary>
    Private Function InitConnection(ByVal sFile As String, ByVal bNewFile As Boolean, Optional ByVal sPassword As String = "") As Boolean
        Select Case GetFileExtension(sFile).ToLower
            Case ".mdb"
                'MS Access data
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                tConnection.bTrustedConnection = False
                If ReducedLog AndAlso Not HFG Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sPassword = sPassword
                tConnection.sProvider = GetOLEDBProviderString(True, False)
                dbData = New Database(tConnection, "")
            Case ".accdb"
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                tConnection.bTrustedConnection = False
                If ReducedLog AndAlso Not HFG Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sPassword = sPassword
                tConnection.sProvider = GetOLEDBProviderString(True, True)
                dbData = New Database(tConnection, "")
            Case ".db3"
                'SQLite
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                tConnection.bTrustedConnection = False
                If ReducedLog AndAlso Not HFG Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                dbData = New Database(tConnection, "")
            Case Else
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                tConnection.bTrustedConnection = False
                If ReducedLog AndAlso Not HFG Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                dbData = New Database(tConnection, "")
        End Select
        ' A new file counts as success whether or not it exists yet. Otherwise the file must
        ' already be on disk.
        If bNewFile Then
            Return True
        ElseIf ExistFile(sFile) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
