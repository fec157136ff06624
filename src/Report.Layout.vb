Imports Controls1

Partial Public Class Report
    Implements IDisposable

#Region " Layout "

    ''' <summary>
    ''' Builds the controls of the current report from its REPORT_BASE rows under oRoot. A row whose
    ''' PARENT names a control already built goes into that control, every other row into oRoot.
    ''' </summary>
    Private Sub ControlLoadControl(ByRef oRoot As Control)
        ' GetLayoutData refills dicActualControlData first, and any error text it returns is added
        ' to sInternError rather than replacing it.
        sInternError &= GetLayoutData()
        Dim dicBuilt As New Dictionary(Of String, Control)
        ' The names are copied into a list so that a deferred child can be appended to the end
        ' while the loop runs. A For Each over the dictionary itself could not grow.
        Dim lstNames As New List(Of String)(dicActualControlData.Keys)
        Dim nPos As Integer = 0
        While nPos < lstNames.Count
            Dim sName As String = lstNames(nPos)
            nPos += 1
            Dim tData As CONTROL_DATA = dicActualControlData(sName)
            ' A child listed before its parent waits until the parent is built.
            If Not String.IsNullOrEmpty(tData.sParent) AndAlso Not dicBuilt.ContainsKey(tData.sParent) AndAlso dicActualControlData.ContainsKey(tData.sParent) AndAlso lstNames.IndexOf(sName, nPos) < 0 AndAlso lstNames.Count < dicActualControlData.Count * 4 Then
                ' The child is deferred only when all of these hold: its parent is part of this
                ' layout but not yet built; no later copy of the child is already queued; and the
                ' list is under four times the control count. With 3 controls the list can grow to
                ' at most 12 entries. This cap ends the loop when a parent is never built, for
                ' example with circular parents or an unknown parent type. After that the child is
                ' built anyway and falls through to oRoot.
                lstNames.Add(sName)
                Continue While
            End If
            ' The type is looked up by its full name in the report's own assembly, then in the
            ' assembly of Control. Assembly.GetType returns Nothing when the name is not found.
            Dim oType As Type = Me.GetType().Assembly.GetType(tData.sControlType)
            If oType Is Nothing Then oType = GetType(Control).Assembly.GetType(tData.sControlType)
            ' A row with an unknown type is skipped. Its children never find it in dicBuilt, so
            ' they are deferred until the cap and then placed in oRoot.
            If oType Is Nothing Then Continue While
            ' CreateInstance needs a public parameterless constructor, and CType throws if the
            ' type is not a Control.
            Dim oControl As Control = CType(Activator.CreateInstance(oType), Control)
            oControl.Name = sName
            oControl.Location = New Point(tData.nLocationX, tData.nLocationY)
            oControl.Size = New Size(tData.nSizeWidth, tData.nSizeHeight)
            ' Zero, which is also what a failed parse of ANCOR leaves, keeps the control's own
            ' default anchor.
            If tData.nAncor <> 0 Then oControl.Anchor = CType(tData.nAncor, AnchorStyles)
            ' A non-empty DEFAULT_VALUE wins over CONTROL_TEXT.
            oControl.Text = If(String.IsNullOrEmpty(tData.sDefaultValue), tData.sControlText, tData.sDefaultValue)
            ControlLoadControlProperties(oControl, tData)
            If dicBuilt.ContainsKey(tData.sParent) Then
                dicBuilt(tData.sParent).Controls.Add(oControl)
            ElseIf oRoot IsNot Nothing Then
                oRoot.Controls.Add(oControl)
            End If
            ' Registration follows placement so later children find their parent. Each name is
            ' built at most once, because a deferred name is skipped rather than built, so Add
            ' does not meet a duplicate.
            dicBuilt.Add(sName, oControl)
        End While
    End Sub

    Private Sub ControlLoadControlProperties(ByVal oControl As Control, ByVal tData As CONTROL_DATA)
        Dim nIndex As Integer = 0
        ' A non-numeric PRIMARY_INDEX leaves the index at 0.
        Integer.TryParse(tData.sPrimaryKeyIndex, nIndex)
        ' "1" (written by ControlSaveControls) and "True" in any casing mark a key. Anything else
        ' means no key.
        Dim bKey As Boolean = (tData.sPrimaryKey = "1" OrElse String.Equals(tData.sPrimaryKey, "True", StringComparison.OrdinalIgnoreCase))
        ' Matching is on the exact full type name, so a subclass of these controls gets no
        ' properties and no handlers.
        Select Case oControl.GetType.ToString
            Case "Controls1.DataField"
                With CType(oControl, Controls1.DataField)
                    If tData.nMaxLength > 0 Then .MaxLength = tData.nMaxLength
                    Dim nSubType As Integer = 0
                    ' A numeric sub type is cast to the field type enum. A non-numeric one keeps
                    ' the control's default.
                    If Integer.TryParse(tData.sControlSubType, nSubType) Then .DataFieldType = CType(nSubType, Controls1.DataField.eFieldType)
                    .PrimaryKey = bKey
                    .PrimaryKeyIndex = nIndex
                End With
                ' ControlLoadInput runs before the AddHandler below, so on a key field
                ' Key_Validated is attached first and runs before Control_Validated.
                ControlLoadInput(oControl, bKey, nIndex)
                AddHandler oControl.Validated, AddressOf Control_Validated
            ' These input types are registered but can never act as a primary key.
            Case "Controls1.MaskedTextBox", "Controls1.DateTimePicker", "Controls1.RichTextBoxPrintCtrl"
                ControlLoadInput(oControl, False, nIndex)
                AddHandler oControl.Validated, AddressOf Control_Validated
            Case "Controls1.ComboBox"
                With CType(oControl, Controls1.ComboBox)
                    .PrimaryKey = bKey
                    .PrimaryKeyIndex = nIndex
                    ' If several combo boxes carry this sub type, oPrimayKeyListControl ends up
                    ' holding the last one built.
                    If tData.sControlSubType = "PrimaryKeyList" Then
                        .PrimayKeyList = True
                        oPrimayKeyListControl = CType(oControl, Controls1.ComboBox)
                    End If
                    ' Combo boxes report changes through SelectedIndexChanged instead of
                    ' Validated.
                    AddHandler .SelectedIndexChanged, AddressOf Control_Validated
                End With
                ControlLoadInput(oControl, bKey, nIndex)
            Case "Controls1.CheckBox", "Controls1.ToggleSwitch"
                ' Check boxes, radio buttons and numeric boxes are registered directly, so they
                ' never become oFirstImputControl or a key control.
                oControlValidatedHandler.Add(oControl)
                AddHandler CType(oControl, Windows.Forms.CheckBox).CheckedChanged, AddressOf Control_Validated
            Case "Controls1.RadioButton"
                ' The group name comes from SUB_CONTROL_NAME, the column ControlSaveControls fills
                ' for radio buttons.
                CType(oControl, Controls1.RadioButton).GroupName = tData.sSubControlName
                oControlValidatedHandler.Add(oControl)
                AddHandler CType(oControl, Windows.Forms.RadioButton).CheckedChanged, AddressOf Control_Validated
            Case "Controls1.NumericUpDown"
                oControlValidatedHandler.Add(oControl)
                AddHandler CType(oControl, Windows.Forms.NumericUpDown).ValueChanged, AddressOf Control_Validated
            Case "Controls1.PushButton"
                ' Buttons are kept in oHandler and get only a Click handler.
                oHandler.Add(oControl)
                AddHandler oControl.Click, AddressOf Button_Click
        End Select
    End Sub

    Private Sub ControlLoadInput(ByVal oControl As Control, ByVal bKey As Boolean, ByVal nIndex As Integer)
        oControlValidatedHandler.Add(oControl)
        ' The first input control is the first one in build order, not on screen.
        If oFirstImputControl Is Nothing Then oFirstImputControl = oControl
        If bKey Then
            bPrimaryKey = True
            ' The key index is stored by control name. A later control with the same name
            ' overwrites the entry.
            dicActualPrimaryKey(oControl.Name) = nIndex
            ' nMaxKeyIndex only grows here and is not reset in this method.
            If nIndex > nMaxKeyIndex Then nMaxKeyIndex = nIndex
            If oFirstKeyControl Is Nothing Then oFirstKeyControl = oControl
            ' First and last key controls follow build order.
            oLastKeyControl = oControl
            oKeyValidatedHandler.Add(oControl)
            AddHandler oControl.Validated, AddressOf Key_Validated
        End If
    End Sub

    ''' <summary>
    ''' Reads the layout rows of the current report into dicActualControlData (the same query as
    ''' GetPrimaryData, with PARENT kept).
    ''' </summary>
    Private Function GetLayoutData() As String
        dicActualControlData.Clear()
        dbData.ClearDataSet()
        ' A schema, when set, prefixes the table name.
        Dim sTable As String = If(String.IsNullOrWhiteSpace(ReportDatabaseSchema), "REPORT_BASE", ReportDatabaseSchema & ".REPORT_BASE")
        dbData.DataTableName = sTable
        ' Single quotes in the report name are doubled for the SQL literal. The ORDER BY does not
        ' guarantee that a parent row precedes its children, which is why ControlLoadControl
        ' defers children.
        Dim sError As String = dbData.SqlDataSet("SELECT [NAME], PARENT, CONTROL_TYPE, CONTROL_SUB_TYPE, CONTROL_APPEARANCE, LOCATION_X, LOCATION_Y, SIZE_WIDTH, SIZE_HEIGHT, ANCOR, CONTROL_TEXT, DEFAULT_VALUE, PRIMARY_KEY, PRIMARY_INDEX, MAX_LENGTH, MIN_VALUE, MAX_VALUE, VALUE_FORMAT, VALUE_SUB_FORMAT, CONTROL_SUB_TYPE2, FUNCTION1, FUNCTION2, BASE_DIRECTORY, SUB_CONTROL_NAME FROM " & sTable & " WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' ORDER BY PARENT, LOCATION_Y, LOCATION_X, CONTROL_SUB_TYPE")
        Dim sRow() As String = Nothing
        For i As Integer = 0 To dbData.DataRowCount - 1
            dbData.GetDataRow(sRow, i)
            ' Assigning Nothing gives every field of the row its default value before the columns
            ' are read.
            Dim oItem As CONTROL_DATA = Nothing
            oItem.sParent = sRow(1)
            oItem.sControlType = sRow(2)
            oItem.sControlSubType = sRow(3)
            oItem.sControlApperance = sRow(4)
            ' Integer.TryParse sets the field to 0 when a cell is empty or not numeric.
            Integer.TryParse(sRow(5), oItem.nLocationX)
            Integer.TryParse(sRow(6), oItem.nLocationY)
            Integer.TryParse(sRow(7), oItem.nSizeWidth)
            Integer.TryParse(sRow(8), oItem.nSizeHeight)
            Integer.TryParse(sRow(9), oItem.nAncor)
            oItem.sControlText = sRow(10)
            oItem.sDefaultValue = sRow(11)
            oItem.sPrimaryKey = sRow(12)
            oItem.sPrimaryKeyIndex = sRow(13)
            Integer.TryParse(sRow(14), oItem.nMaxLength)
            oItem.sMinValue = sRow(15)
            oItem.sMaxValue = sRow(16)
            oItem.sValueFormat = sRow(17)
            oItem.sValueSubFormat = sRow(18)
            oItem.sControlSubType2 = sRow(19)
            oItem.sFunction1 = sRow(20)
            oItem.sFunction2 = sRow(21)
            oItem.sBaseDirectory = sRow(22)
            oItem.sSubControlName = sRow(23)
            ' Only the first row for a name is kept. Later rows with the same name are dropped.
            If Not dicActualControlData.ContainsKey(sRow(0)) Then dicActualControlData.Add(sRow(0), oItem)
        Next
        ' The query's error text is returned to the caller, and rows read before that are kept.
        Return sError
    End Function

    ''' <summary>
    ''' Queues the REPORT_BASE row of one control (and then of its children) in lstUpdate. Parents
    ''' come first, so ControlLoadControl finds them when it builds a child.
    ''' </summary>
    Private Sub ControlSaveControls(ByVal oControl As Control)
        ' An unnamed control gets a GUID name so its row has a NAME and its children can name it
        ' as PARENT.
        If String.IsNullOrEmpty(oControl.Name) Then oControl.Name = Guid.NewGuid().ToString()
        Dim sKey As String = "0"
        Dim nIndex As Integer = 0
        Dim sSubType As String = ""
        Dim nMaxLength As Integer = 0
        Dim sSubControlName As String = ""
        Select Case oControl.GetType.ToString
            Case "Controls1.DataField"
                With CType(oControl, Controls1.DataField)
                    If .PrimaryKey Then sKey = "1"
                    nIndex = .PrimaryKeyIndex
                    nMaxLength = .MaxLength
                    ' The field type enum is saved as its number and read back by Integer.TryParse
                    ' in ControlLoadControlProperties.
                    sSubType = CInt(.DataFieldType).ToString
                End With
            Case "Controls1.ComboBox"
                With CType(oControl, Controls1.ComboBox)
                    If .PrimaryKey Then sKey = "1"
                    nIndex = .PrimaryKeyIndex
                    If .PrimayKeyList Then sSubType = "PrimaryKeyList"
                End With
            Case "Controls1.RadioButton"
                sSubControlName = CType(oControl, Controls1.RadioButton).GroupName
        End Select
        Dim sText As String = oControl.Text
        ' Text boxes and combo boxes save an empty CONTROL_TEXT, so on reload their text comes
        ' only from DEFAULT_VALUE, which this insert does not write.
        If TypeOf oControl Is TextBoxBase OrElse TypeOf oControl Is Windows.Forms.ComboBox Then sText = ""
        ' The value list is cleared so values queued for the previous control are not carried into
        ' this row.
        dbData.ClearValues()
        ' The third argument is True for the text columns and False for the numeric ones.
        dbData.AddValue("REPORT", Me.Report, True)
        dbData.AddValue("NAME", oControl.Name, True)
        ' Children of the root store the root's name. ControlLoadControl finds no built control by
        ' that name and places them in its oRoot.
        dbData.AddValue("PARENT", If(oControl.Parent Is Nothing, "", oControl.Parent.Name), True)
        dbData.AddValue("CONTROL_TYPE", oControl.GetType.ToString, True)
        dbData.AddValue("CONTROL_SUB_TYPE", sSubType, True)
        dbData.AddValue("LOCATION_X", oControl.Left.ToString, False)
        dbData.AddValue("LOCATION_Y", oControl.Top.ToString, False)
        dbData.AddValue("SIZE_WIDTH", oControl.Width.ToString, False)
        dbData.AddValue("SIZE_HEIGHT", oControl.Height.ToString, False)
        dbData.AddValue("ANCOR", CInt(oControl.Anchor).ToString, False)
        dbData.AddValue("CONTROL_TEXT", sText, True)
        dbData.AddValue("PRIMARY_KEY", sKey, False)
        dbData.AddValue("PRIMARY_INDEX", nIndex.ToString, False)
        dbData.AddValue("MAX_LENGTH", nMaxLength.ToString, False)
        dbData.AddValue("SUB_CONTROL_NAME", sSubControlName, True)
        ' Only the INSERT text is queued, ended by ";". Nothing is executed here.
        lstUpdate.Add(dbData.Insert("REPORT, [NAME], PARENT, CONTROL_TYPE, CONTROL_SUB_TYPE, LOCATION_X, LOCATION_Y, SIZE_WIDTH, SIZE_HEIGHT, ANCOR, CONTROL_TEXT, PRIMARY_KEY, PRIMARY_INDEX, MAX_LENGTH, SUB_CONTROL_NAME", dbData.GetValueString, True) & ";")
        ' Children are saved after their parent's row. Inner controls of a DataField are not
        ' saved.
        If oControl.HasChildren AndAlso Not TypeOf oControl Is Controls1.DataField Then ControlsSaveControls(oControl.Controls)
    End Sub

    ''' <summary>
    ''' Gives every control under oRoot that has no name a new unique name.
    ''' </summary>
    Private Sub ControlsAutoName(ByVal oRoot As Control)
        For Each oControl As Control In oRoot.Controls
            ' Whitespace-only names are replaced here as well, unlike in ControlSaveControls,
            ' which replaces only empty names.
            If String.IsNullOrWhiteSpace(oControl.Name) Then oControl.Name = Guid.NewGuid().ToString()
            If oControl.HasChildren Then ControlsAutoName(oControl)
        Next
    End Sub

#End Region

#Region " Values "

    ''' <summary>
    ''' Empties the input controls under Root (a layout default value is put back) for a new entry.
    ''' </summary>
    Private Sub ResetControls()
        If Root IsNot Nothing Then ResetControls(Root.Controls)
    End Sub

    Private Sub ResetControls(ByVal oControls As Control.ControlCollection)
        For Each oControl As Control In oControls
            Dim sDefault As String = ""
            ' A control without a layout row resets to an empty text.
            If dicActualControlData.ContainsKey(oControl.Name) Then sDefault = dicActualControlData(oControl.Name).sDefaultValue
            Select Case oControl.GetType.ToString
                Case "Controls1.DataField", "Controls1.MaskedTextBox", "Controls1.RichTextBoxPrintCtrl"
                    oControl.Text = sDefault
                Case "Controls1.ComboBox"
                    ' The primary key list combo box keeps its selection.
                    If Not CType(oControl, Controls1.ComboBox).PrimayKeyList Then
                        ' The selection is cleared before the text is set, so the default text is
                        ' not overwritten by a selected item.
                        CType(oControl, Controls1.ComboBox).SelectedIndex = -1
                        oControl.Text = sDefault
                    End If
                Case "Controls1.CheckBox", "Controls1.ToggleSwitch"
                    ' Unchecking raises CheckedChanged and so Control_Validated, but only for
                    ' boxes that were checked.
                    CType(oControl, Windows.Forms.CheckBox).Checked = False
                Case "Controls1.RadioButton"
                    CType(oControl, Windows.Forms.RadioButton).Checked = False
                Case "Controls1.NumericUpDown"
                    With CType(oControl, Windows.Forms.NumericUpDown)
                        ' A numeric box resets to its Minimum, not to a layout default.
                        .Value = .Minimum
                    End With
            End Select
            ' Children of text boxes are not visited.
            If oControl.HasChildren AndAlso Not TypeOf oControl Is TextBoxBase Then ResetControls(oControl.Controls)
        Next
        ' The error provider is cleared on every nested call as well, not only once.
        errpError.Clear()
    End Sub

    Private Sub SetPrimaryKeyText(ByVal oControls As Control.ControlCollection, ByVal sText As String)
        For Each oControl As Control In oControls
            ' Each control goes to the single-control overload, which decides whether it is a key
            ' control.
            SetPrimaryKeyText(oControl, sText)
        Next
    End Sub

    ''' <summary>
    ''' Puts sText into the primary key controls under Root.
    ''' </summary>
    Private Sub SetFirstPrimaryKeyText(ByVal sText As String)
        If Root IsNot Nothing Then SetPrimaryKeyText(Root.Controls, sText)
    End Sub

    ''' <summary>
    ''' Hands the edit-mode texts of the chosen property language to the root frame.
    ''' </summary>
    Private Sub ChangeFramePropertyLanguage(ByVal oRoot As Control)
        ' LanguageDB passes the German text through oLanguage.CT. Any other setting than German or
        ' LanguageDB gets the English text.
        Select Case oFramePropertyLanguage
            Case PropertyLanguage.German
                sTranslateDeleteQuestion = "Wollen Sie das Steuerelement löschen?"
            Case PropertyLanguage.LanguageDB
                sTranslateDeleteQuestion = oLanguage.CT("Wollen Sie das Steuerelement löschen?")
            Case Else
                sTranslateDeleteQuestion = "Do you want to delete the control?"
        End Select
        Dim oFrame As Frame = TryCast(oRoot, Frame)
        ' The text is stored in sTranslateDeleteQuestion either way, but only a Frame root
        ' receives it.
        If oFrame IsNot Nothing Then oFrame.TranslateDeleteQuestion = sTranslateDeleteQuestion
    End Sub

    Private Shared Function GetEncoder(ByVal oFormat As System.Drawing.Imaging.ImageFormat) As System.Drawing.Imaging.ImageCodecInfo
        For Each oCodec As System.Drawing.Imaging.ImageCodecInfo In System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders()
            ' The codec whose FormatID equals the format's Guid is returned. Nothing is returned
            ' when no codec matches.
            If oCodec.FormatID = oFormat.Guid Then Return oCodec
        Next
        Return Nothing
    End Function

#End Region

#Region " Print "

    Private Sub PrintActualControls(ByVal oControls As Control.ControlCollection)
        For Each oControl As Control In oControls
            ' Each top-level control is handed to PrintLoadControls.
            PrintLoadControls(oControl)
        Next
    End Sub

    ''' <summary>
    ''' Closes the printed layout: the stored row cells go out as one array row, then the line ends.
    ''' </summary>
    Private Sub PrintRowStore()
        ' The same tDocument is reused and changed for every part added.
        If lstRowStore.Count > 0 Then
            oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
            oPrintDocument.tDocument.sColumnAlignments = sColumnAlignmentsStore
            ' All stored cells become one array part with the alignments collected for them.
            oPrintDocument.tDocument.oData = lstRowStore.ToArray
            oPrintDocument.AddDocument(oPrintDocument.tDocument)
            ' The store and its alignments are emptied so the next row starts fresh.
            lstRowStore.Clear()
            sColumnAlignmentsStore = ""
        End If
        ' The line end is added even when no cells were stored.
        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.NewLine
        oPrintDocument.AddDocument(oPrintDocument.tDocument)
    End Sub

    ''' <summary>
    ''' Prints the layout under oRoot with the values of the entry sGuid of report sReport; the
    ''' entry shown on screen is kept.
    ''' </summary>
    Private Sub PrintLoadControl(ByVal oRoot As Control, ByVal sReport As String, ByVal sGuid As String)
        Dim dicStore As Dictionary(Of String, INTERN_DATA) = dicActualData
        Dim sTable As String = If(String.IsNullOrWhiteSpace(ReportDatabaseSchema), "REPORT", ReportDatabaseSchema & ".REPORT")
        ' A new dictionary is used so the shown entry's values are not changed.
        dicActualData = New Dictionary(Of String, INTERN_DATA)
        dbData.ClearDataSet()
        ' Only rows of this entry that are not deleted are read. The error text replaces
        ' sInternError.
        sInternError = dbData.SqlDataSet("SELECT [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE FROM " & sTable & " WHERE REPORT ='" & Replace(sReport, "'", "''") & "' AND GROUP_ID ='" & Replace(sGuid, "'", "''") & "' AND DELETED = 0 ")
        Dim sRow() As String = Nothing
        For i As Integer = 0 To dbData.DataRowCount - 1
            dbData.GetDataRow(sRow, i)
            Dim oItem As INTERN_DATA = Nothing
            oItem.sReportValue = sRow(1)
            oItem.sValence = sRow(2)
            oItem.sLongValue = sRow(3)
            ' A later row with the same name overwrites the earlier one.
            dicActualData(sRow(0)) = oItem
        Next
        ' PrintActualControl reads the printed entry's values from dicActualData.
        PrintActualControl()
        dicActualData = dicStore
    End Sub

#End Region

End Class
