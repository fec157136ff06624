' Rebuilds and reads the primary-key state of a report's control tree, which is rooted at a Frame.
' GetPrimaryData loads each control's layout row for the current report into dicActualControlData.
' It then walks the tree and collects the text of key-marked fields into dicActualPrimaryKeyParts,
' grouped by the index that dicActualPrimaryKey assigns to each control name. SetPrimaryKeyText
' writes a key text back into those fields, ControlsResetPrimaryList refills key-list combo boxes
' from dicPrimaryKeys, and LoadDataControls loads one record group's stored values into
' dicActualData before handing the controls on. The walks keyed on dicActualControlData skip a
' control and all its descendants when its name has no entry, so that dictionary must be filled
' first.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports Controls1

Partial Public Class Report
    Implements IDisposable

#Region "Primary"

    ''' <summary>
    ''' Writes sText into the key fields of a subtree, or restores them. A control whose name is
    ''' missing from dicActualControlData is skipped together with all of its children. Types listed
    ''' with an empty Case are left untouched, but their children are still visited.
    ''' </summary>
    Private Sub SetPrimaryKeyText(ByVal oControl As Control, ByVal sText As String)
        If dicActualControlData.ContainsKey(oControl.Name) Then
            With dicActualControlData.Item(oControl.Name)
                Select Case oControl.GetType.ToString
                    Case "Controls1.Frame"
                    Case "Controls1.Label"
                    Case "Controls1.DataField"
                        With CType(oControl, Controls1.DataField)
                            If .PrimaryKey = True Then
                                CType(oControl, Controls1.DataField).Text = sText
                                Exit Sub
                            End If
                        End With
                        ' A DataField ends the walk here whether or not it is a key, so its
                        ' children are never visited. The same happens for MaskedTextBox and
                        ' ComboBox below.
                        Exit Sub
                    Case "Controls1.RichTextBoxPrintCtrl"
                    Case "Controls1.MaskedTextBox"
                        With CType(oControl, Controls1.MaskedTextBox)
                            If .PrimaryKey = True Then
                                CType(oControl, Controls1.MaskedTextBox).Text = sText
                                Exit Sub
                            End If
                        End With
                        Exit Sub
                    Case "Controls1.ComboBox"
                        With CType(oControl, Controls1.ComboBox)
                            ' For a combo box, PrimayKeyList decides whether it takes the key
                            ' text. Setting bNoPrimaryKeyListReset makes even a key list fall
                            ' through to the restore below.
                            If .PrimayKeyList = True Then
                                If bNoPrimaryKeyListReset = False Then
                                    CType(oControl, Controls1.ComboBox).Text = sText
                                    Exit Sub
                                End If
                            End If
                        End With
                        ' The inner With has ended, so .sControlText refers again to the stored
                        ' CONTROL_DATA entry. Combo boxes that are not written above get their
                        ' configured CONTROL_TEXT back.
                        CType(oControl, Controls1.ComboBox).Text = .sControlText
                        Exit Sub
                    Case "Controls1.CheckBox"
                    Case "Controls1.ToggleSwitch"
                    Case "Controls1.RadioButton"
                    Case "Controls1.PushButton"
                    Case "Controls1.NumericUpDown"
                    Case "Controls1.DateTimePicker"
                    Case "Controls1.TabControl"
                        With CType(oControl, Controls1.TabControl)
                            ' The tab control goes back to its first page unless
                            ' bNoResetSelectedTab is set. Unlike the field cases it does not exit,
                            ' so the controls on its pages are processed as well.
                            If bNoResetSelectedTab = False Then
                                If .TabPages.Count > 0 Then
                                    CType(oControl, Controls1.TabControl).SelectTab(0)
                                End If
                            End If
                        End With
                    Case "System.Windows.Forms.TabPage"
                    Case "Controls1.ImageBox"
                End Select
            End With
            ' Only reached by types without an Exit Sub above. Their children get the same text.
            If oControl.HasChildren = True Then
                SetPrimaryKeyText(oControl.Controls, sText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the layout rows of Me.Report and then collects the current key parts from the
    ''' controls under Root. It returns the accumulated error text.
    ''' </summary>
    Private Function GetPrimaryData() As String
        sInternError = ""

        dicActualControlData.Clear()

        dbData.ClearDataSet()

        Dim sSql As String

        ' With a schema set, both the data table name and the FROM clause are prefixed with it,
        ' for example "abc.REPORT_BASE". Otherwise the bare table name is used.
        If String.IsNullOrWhiteSpace(ReportDatabaseSchema) = False Then
            dbData.DataTableName = ReportDatabaseSchema & ".REPORT_BASE"
            ' Single quotes in the report name are doubled so the value stays inside its SQL
            ' literal. The ORDER BY returns rows per parent, top to bottom and then left to right.
            sSql = "SELECT [NAME], PARENT, CONTROL_TYPE, CONTROL_SUB_TYPE, CONTROL_APPEARANCE, LOCATION_X, LOCATION_Y, SIZE_WIDTH, SIZE_HEIGHT, ANCOR, CONTROL_TEXT, DEFAULT_VALUE, PRIMARY_KEY, PRIMARY_INDEX, MAX_LENGTH, MIN_VALUE, MAX_VALUE, VALUE_FORMAT, VALUE_SUB_FORMAT, CONTROL_SUB_TYPE2, FUNCTION1, FUNCTION2, BASE_DIRECTORY, SUB_CONTROL_NAME FROM " & ReportDatabaseSchema & ".REPORT_BASE " & "WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' " & "ORDER BY PARENT, LOCATION_Y,LOCATION_X, CONTROL_SUB_TYPE"
        Else
            dbData.DataTableName = "REPORT_BASE"
            sSql = "SELECT [NAME], PARENT, CONTROL_TYPE, CONTROL_SUB_TYPE, CONTROL_APPEARANCE, LOCATION_X, LOCATION_Y, SIZE_WIDTH, SIZE_HEIGHT, ANCOR, CONTROL_TEXT, DEFAULT_VALUE, PRIMARY_KEY, PRIMARY_INDEX, MAX_LENGTH, MIN_VALUE, MAX_VALUE, VALUE_FORMAT, VALUE_SUB_FORMAT, CONTROL_SUB_TYPE2, FUNCTION1, FUNCTION2, BASE_DIRECTORY, SUB_CONTROL_NAME FROM REPORT_BASE " & "WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' " & "ORDER BY PARENT, LOCATION_Y,LOCATION_X, CONTROL_SUB_TYPE"
        End If
        Dim sRow() As String = Nothing

        ' The call's result is appended, so any error text it returns is carried to the caller.
        ' The row loop still runs afterwards.
        sInternError &= dbData.SqlDataSet(sSql)

        With dicActualControlData
            For i As Integer = 0 To dbData.DataRowCount - 1
                ' Field assignments right after "= Nothing" work only because CONTROL_DATA is a
                ' structure. Each iteration starts from a zeroed value.
                Dim oItem As CONTROL_DATA = Nothing
                dbData.GetDataRow(sRow, i)
                ' Column positions 0 to 23 follow the SELECT list exactly. Adding or reordering a
                ' column there shifts every index below.
                oItem.sControlType = sRow(2)
                oItem.sControlSubType = sRow(3)
                oItem.sControlApperance = sRow(4)
                ' The numeric fields take their string columns through implicit conversion, so a
                ' non-numeric value in these columns raises a conversion error.
                oItem.nLocationX = sRow(5)
                oItem.nLocationY = sRow(6)
                oItem.nSizeWidth = sRow(7)
                oItem.nSizeHeight = sRow(8)
                oItem.nAncor = sRow(9)
                oItem.sControlText = sRow(10)
                oItem.sDefaultValue = sRow(11)
                oItem.sPrimaryKey = sRow(12)
                oItem.sPrimaryKeyIndex = sRow(13)
                ' An empty MAX_LENGTH becomes 0 instead of being converted, because converting an
                ' empty string to a number fails.
                If sRow(14).Length = 0 Then
                    oItem.nMaxLength = 0
                Else
                    oItem.nMaxLength = sRow(14)
                End If
                oItem.sMinValue = sRow(15)
                oItem.sMaxValue = sRow(16)
                oItem.sValueFormat = sRow(17)
                oItem.sValueSubFormat = sRow(18)
                oItem.sControlSubType2 = sRow(19)
                oItem.sFunction1 = sRow(20)
                oItem.sFunction2 = sRow(21)
                oItem.sBaseDirectory = sRow(22)
                oItem.sSubControlName = sRow(23)
                ' The control name from the NAME column is the key. It is the only link between a
                ' layout row and a control on the form.
                .Add(sRow(0), oItem)
            Next
        End With

        Dim oFrame As Frame = CType(Root, Frame)

        With dicActualPrimaryKeyParts
            ' The parts from the previous read are dropped before the walk, so each call rebuilds
            ' them from the current control texts.
            .Clear()
        End With

        ' The walk needs the freshly loaded dicActualControlData, because it ignores every control
        ' without an entry there.
        GetPrimaryDataControls(oFrame.Controls)

        GetPrimaryData = sInternError
    End Function

    ''' <summary>
    ''' Hands each control of the collection to the single-control overload, in collection order.
    ''' </summary>
    Private Sub GetPrimaryDataControls(ByVal oControls As Control.ControlCollection)
        For Each o As Control In oControls
            GetPrimaryDataControls(o)
        Next
    End Sub

    ''' <summary>
    ''' Appends the text of each key field to dicActualPrimaryKeyParts under the index that
    ''' dicActualPrimaryKey gives its name. The walk is depth-first, so fields sharing an index are
    ''' joined in tree order.
    ''' </summary>
    Private Sub GetPrimaryDataControls(ByVal oControl As Control)
        If dicActualControlData.ContainsKey(oControl.Name) = True Then
            With dicActualControlData.Item(oControl.Name)
                Select Case oControl.GetType.ToString
                    Case "Controls1.Frame"
                    Case "Controls1.Panel"
                    Case "Controls1.Label"
                    Case "Controls1.DataField"
                        With CType(oControl, Controls1.DataField)
                            If .PrimaryKey = True Then
                                ' A field marked PrimaryKey whose name has no index in
                                ' dicActualPrimaryKey contributes nothing.
                                If dicActualPrimaryKey.ContainsKey((CType(oControl, Controls1.DataField).Name)) Then
                                    Dim nIndex As Integer = dicActualPrimaryKey.Item((CType(oControl, Controls1.DataField).Name))
                                    Dim sParts As String
                                    ' Example: a field with index 0 and text "A", then one with
                                    ' index 1 and text "B", yield {0:"A", 1:" B"}. Only the very
                                    ' first part stored goes in without a leading space. An
                                    ' existing index is removed and re-added with its old text
                                    ' plus the new text.
                                    If dicActualPrimaryKeyParts.ContainsKey(nIndex) Then
                                        sParts = dicActualPrimaryKeyParts.Item(nIndex)
                                        dicActualPrimaryKeyParts.Remove(nIndex)
                                        If dicActualPrimaryKeyParts.Count > 0 Then
                                            dicActualPrimaryKeyParts.Add(nIndex, " " & sParts & CType(oControl, Controls1.DataField).Text)
                                        Else
                                            dicActualPrimaryKeyParts.Add(nIndex, sParts & CType(oControl, Controls1.DataField).Text)
                                        End If
                                    Else
                                        If dicActualPrimaryKeyParts.Count > 0 Then
                                            dicActualPrimaryKeyParts.Add(nIndex, " " & CType(oControl, Controls1.DataField).Text)
                                        Else
                                            dicActualPrimaryKeyParts.Add(nIndex, CType(oControl, Controls1.DataField).Text)
                                        End If
                                    End If
                                End If
                            End If
                        End With
                    Case "Controls1.RichTextBoxPrintCtrl"
                    Case "Controls1.MaskedTextBox"
                        With CType(oControl, Controls1.MaskedTextBox)
                            If .PrimaryKey = True Then
                                If dicActualPrimaryKey.ContainsKey((CType(oControl, Controls1.MaskedTextBox).Name)) Then
                                    Dim nIndex As Integer = dicActualPrimaryKey.Item((CType(oControl, Controls1.MaskedTextBox).Name))
                                    Dim sParts As String
                                    If dicActualPrimaryKeyParts.ContainsKey(nIndex) Then
                                        sParts = dicActualPrimaryKeyParts.Item(nIndex)
                                        dicActualPrimaryKeyParts.Remove(nIndex)
                                        If dicActualPrimaryKeyParts.Count > 0 Then
                                            dicActualPrimaryKeyParts.Add(nIndex, " " & sParts & CType(oControl, Controls1.MaskedTextBox).Text)
                                        Else
                                            dicActualPrimaryKeyParts.Add(nIndex, sParts & CType(oControl, Controls1.MaskedTextBox).Text)
                                        End If
                                    Else
                                        If dicActualPrimaryKeyParts.Count > 0 Then
                                            dicActualPrimaryKeyParts.Add(nIndex, " " & CType(oControl, Controls1.MaskedTextBox).Text)
                                        Else
                                            dicActualPrimaryKeyParts.Add(nIndex, CType(oControl, Controls1.MaskedTextBox).Text)
                                        End If
                                    End If
                                End If
                            End If
                        End With
                    Case "Controls1.ComboBox"
                        With CType(oControl, Controls1.ComboBox)
                            ' Here the combo box is tested on PrimaryKey. The list refill below
                            ' uses PrimayKeyList instead.
                            If .PrimaryKey = True Then
                                If dicActualPrimaryKey.ContainsKey((CType(oControl, Controls1.ComboBox).Name)) Then
                                    Dim nIndex As Integer = dicActualPrimaryKey.Item((CType(oControl, Controls1.ComboBox).Name))
                                    Dim sParts As String
                                    If dicActualPrimaryKeyParts.ContainsKey(nIndex) Then
                                        sParts = dicActualPrimaryKeyParts.Item(nIndex)
                                        dicActualPrimaryKeyParts.Remove(nIndex)
                                        If dicActualPrimaryKeyParts.Count > 0 Then
                                            dicActualPrimaryKeyParts.Add(nIndex, " " & sParts & CType(oControl, Controls1.ComboBox).Text)
                                        Else
                                            dicActualPrimaryKeyParts.Add(nIndex, sParts & CType(oControl, Controls1.ComboBox).Text)
                                        End If
                                    Else
                                        If dicActualPrimaryKeyParts.Count > 0 Then
                                            dicActualPrimaryKeyParts.Add(nIndex, " " & CType(oControl, Controls1.ComboBox).Text)
                                        Else
                                            dicActualPrimaryKeyParts.Add(nIndex, CType(oControl, Controls1.ComboBox).Text)
                                        End If
                                    End If
                                End If
                            End If
                        End With
                    Case "Controls1.CheckBox"
                    Case "Controls1.ToggleSwitch"
                    Case "Controls1.RadioButton"
                    Case "Controls1.PushButton"
                    Case "Controls1.NumericUpDown"
                    Case "Controls1.DateTimePicker"
                        With CType(oControl, Controls1.DateTimePicker)
                            If .PrimaryKey = True Then
                                If dicActualPrimaryKey.ContainsKey((CType(oControl, Controls1.DateTimePicker).Name)) Then
                                    Dim nIndex As Integer = dicActualPrimaryKey.Item((CType(oControl, Controls1.DateTimePicker).Name))
                                    Dim sParts As String
                                    If dicActualPrimaryKeyParts.ContainsKey(nIndex) Then
                                        sParts = dicActualPrimaryKeyParts.Item(nIndex)
                                        dicActualPrimaryKeyParts.Remove(nIndex)
                                        If dicActualPrimaryKeyParts.Count > 0 Then
                                            dicActualPrimaryKeyParts.Add(nIndex, " " & sParts & CType(oControl, Controls1.DateTimePicker).Text)
                                        Else
                                            dicActualPrimaryKeyParts.Add(nIndex, sParts & CType(oControl, Controls1.DateTimePicker).Text)
                                        End If
                                    Else
                                        If dicActualPrimaryKeyParts.Count > 0 Then
                                            dicActualPrimaryKeyParts.Add(nIndex, " " & CType(oControl, Controls1.DateTimePicker).Text)
                                        Else
                                            dicActualPrimaryKeyParts.Add(nIndex, CType(oControl, Controls1.DateTimePicker).Text)
                                        End If
                                    End If
                                End If
                            End If
                        End With
                    Case "Controls1.TabControl"
                    Case "System.Windows.Forms.TabPage"
                    Case "Controls1.ImageBox"
                End Select
            End With
            ' Unlike SetPrimaryKeyText, no case exits early, so the children of every listed type
            ' are visited.
            If oControl.HasChildren = True Then
                GetPrimaryDataControls(oControl.Controls)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts at Root and visits every control. It does not consult dicActualControlData, so combo
    ''' boxes without a layout row are included.
    ''' </summary>
    Public Sub RedrawComboBoxItems()
        RedrawComboBoxItems(Root.Controls)
    End Sub

    Private Sub RedrawComboBoxItems(ByVal oControls As Control.ControlCollection)
        For Each o As Control In oControls
            RedrawComboBoxItems(o)
        Next
    End Sub

    ''' <summary>
    ''' Copies each combo box's items out as strings, clears the list and adds the same strings back
    ''' in the same order.
    ''' </summary>
    Private Sub RedrawComboBoxItems(ByVal oControl As Control)
        Select Case oControl.GetType.ToString
            Case "Controls1.ComboBox"
                Dim oList As New System.Collections.Generic.List(Of String)
                Dim oParent As Controls1.ComboBox = CType(oControl, Controls1.ComboBox)
                For Each oItem As String In oParent.Items
                    oList.Add(oItem)
                Next
                ' Clearing the items also clears the current selection, and this method does not
                ' restore it.
                oParent.Items.Clear()
                For Each oItem As String In oList
                    oParent.Items.Add(oItem)
                Next
        End Select
        If oControl.HasChildren = True Then
            RedrawComboBoxItems(oControl.Controls)
        End If
    End Sub

    Private Sub ControlsResetPrimaryList(ByVal oControls As Control.ControlCollection, Optional ByVal sActualPrimaryKeyText As String = "")
        For Each o As Control In oControls
            ControlsResetPrimaryList(o, sActualPrimaryKeyText)
        Next
    End Sub

    ''' <summary>
    ''' Refills every combo box flagged PrimayKeyList with the keys of dicPrimaryKeys and then
    ''' selects sActualPrimaryKeyText or the first entry. It visits every control in the subtree,
    ''' regardless of dicActualControlData.
    ''' </summary>
    Private Sub ControlsResetPrimaryList(ByVal oControl As Control, Optional ByVal sActualPrimaryKeyText As String = "")
        Select Case oControl.GetType.ToString
            Case "Controls1.ComboBox"
                With CType(oControl, Controls1.ComboBox)
                    If .PrimayKeyList = True Then
                        ' Sorted is set before the items are added. With DEFAULT the keys appear
                        ' alphabetically; any other setting keeps the enumeration order of
                        ' dicPrimaryKeys.
                        Select Case PrimaryKeySort
                            Case PrimaryKeySortFormat.[DEFAULT]
                                .Sorted = True
                            Case Else
                                .Sorted = False
                        End Select
                        .Items.Clear()
                        ' The optional blank entry is added first. With sorting on, it still ends
                        ' up at the top, because an empty string sorts first.
                        If .PrimayKeyListEmptyEntry = True Then
                            .Items.Add("")
                        End If
                        For Each primaryKey As String In dicPrimaryKeys.Keys
                            CType(oControl, Controls1.ComboBox).Items.Add(primaryKey)
                        Next
                        ' Only an exact, case-sensitive match on the item text is selected. If
                        ' nothing matches, the box stays without a selection after the Clear.
                        If String.IsNullOrWhiteSpace(sActualPrimaryKeyText) = False Then
                            For i As Integer = 0 To .Items.Count - 1
                                If .Items.Item(i).ToString = sActualPrimaryKeyText Then
                                    CType(oControl, Controls1.ComboBox).SelectedIndex = i
                                    Exit For
                                End If
                            Next
                        Else
                            ' With no text given, the first item is shown; this is "" when the
                            ' blank entry exists. An empty list makes Items.Item(0) throw, and the
                            ' catch then shows "".
                            Try
                                CType(oControl, Controls1.ComboBox).Text = CType(oControl, Controls1.ComboBox).Items.Item(0).ToString
                            Catch ex As Exception
                                CType(oControl, Controls1.ComboBox).Text = ""
                            End Try
                        End If
                    End If
                End With
        End Select
        If oControl.HasChildren = True Then
            ControlsResetPrimaryList(oControl.Controls, sActualPrimaryKeyText)
        End If
    End Sub

#End Region

#Region "Base"

    ''' <summary>
    ''' Loads the stored values of the current report for group ActualGuid into dicActualData, keyed
    ''' by name. If any rows exist, it passes them to the controls below oRoot. Focus is set on the
    ''' first element in every case.
    ''' </summary>
    Private Sub LoadDataControls(ByRef oRoot As Control)
        Dim sRow() As String = Nothing
        Dim sSql As String
        ' The table name is schema-prefixed in the same way as in GetPrimaryData.
        If String.IsNullOrWhiteSpace(ReportDatabaseSchema) = False Then
            dbData.DataTableName = ReportDatabaseSchema & ".REPORT"
            sSql = "SELECT [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE FROM " & ReportDatabaseSchema & ".REPORT "
        Else
            dbData.DataTableName = "REPORT"
            sSql = "SELECT [NAME], REPORT_VALUE, VALENCE, REPORT_LONG_VALUE FROM REPORT "
        End If
        dbData.ClearDataSet()
        sInternError = ""

        With dicActualData
            .Clear()
        End With

        ' This is an assignment, not an append, so it replaces the error text that was reset
        ' above. Rows flagged DELETED are excluded, and both quoted values have their single
        ' quotes doubled.
        sInternError = dbData.SqlDataSet(sSql & "WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND GROUP_ID ='" & Replace(ActualGuid, "'", "''") & "' AND DELETED = 0 ")

        For i As Integer = 0 To dbData.DataRowCount - 1
            ' INTERN_DATA is filled field by field after "= Nothing", which relies on it being a
            ' structure.
            Dim oItem As INTERN_DATA = Nothing
            dbData.GetDataRow(sRow, i)
            oItem.sReportValue = sRow(1)
            oItem.sValence = sRow(2)
            oItem.sLongValue = sRow(3)
            ' The NAME column is the key, matching the control names used in dicActualControlData.
            dicActualData.Add(sRow(0), oItem)
        Next

        ' When the group has no stored rows, the controls keep whatever they currently show.
        If dbData.DataRowCount > 0 Then
            ' The IsNothing check covers only a Nothing root. A root of another type makes CType
            ' throw before the check.
            Dim oFrame As Frame = CType(oRoot, Frame)
            If IsNothing(oFrame) = False Then
                ControlsLoadDataControls(oFrame.Controls)
            End If
        End If

        ' Runs even when no rows were loaded.
        SetFirstElementFocus()
    End Sub

    ''' <summary>
    ''' Hands each top-level control of the collection to ControlLoadDataControls, in collection
    ''' order.
    ''' </summary>
    Private Sub ControlsLoadDataControls(ByVal oControls As Control.ControlCollection)
        For Each o As Control In oControls
            ControlLoadDataControls(o)
        Next
    End Sub

#End Region

End Class
