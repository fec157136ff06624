' Loads and saves report layout data in the REPORT, REPORT_BASE and REPORT_OPTIONS tables,
' prefixed by ReportDatabaseSchema when it is set, and walks a report's control tree to find a
' control by name or to switch editing on or off. Worker_DoWork runs on a background worker with
' its own Database and passes stored long values to ExtractLongText. The other database methods
' share dbData, so each one sets its table name and clears its data set first. Errors gather as
' text in sInternError, which LoadReportData, ChangeEditable and SaveControls reset at the start.
' The tree walks are pairs of mutually recursive methods.
Option Strict On
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports cynedex.DBSubs
Imports Controls1

Partial Public Class Report
    Implements IDisposable

    '#### LoadData

    Private Sub Worker_DoWork(ByVal sender As System.Object, ByVal e As DoWorkEventArgs)
        ' CType throws if e.Argument is not a PREFETCH_ASYNC; its dicPrefetch is keyed by long
        ' value text.
        Dim Args As PREFETCH_ASYNC = CType(e.Argument, PREFETCH_ASYNC)
        Dim sRows() As String = Nothing
        ' This Database is separate from dbData and is disposed when the Using block ends.
        Using dbAsyncDB As New Database(tConnection, "")
            'Get all long values
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                ' Columns come back as 0 control type, 1 name, 2 long value, 3 group id. Quotes in
                ' the report name are doubled. Rows with no REPORT_BASE match have a NULL control
                ' type, which fails the <> test, so only matched, non-image rows with a non-empty
                ' long value are returned.
                sInternError = dbAsyncDB.SqlDataSet("SELECT REPORT_BASE.CONTROL_TYPE, REPORT.NAME, REPORT_LONG_VALUE, REPORT.GROUP_ID FROM " & Me.ReportDatabaseSchema & ".REPORT LEFT JOIN " & Me.ReportDatabaseSchema & ".REPORT_BASE ON (REPORT.NAME = REPORT_BASE.NAME) WHERE REPORT.REPORT = '" & Replace(Me.Report, "'", "''") & "'" & _
                " AND REPORT_BASE.CONTROL_TYPE <> 'Controls1.ImageBox' AND REPORT_LONG_VALUE <> '' AND REPORT_LONG_VALUE IS NOT NULL AND DELETED = 0")
            Else
                sInternError = dbAsyncDB.SqlDataSet("SELECT REPORT_BASE.CONTROL_TYPE, REPORT.NAME, REPORT_LONG_VALUE, REPORT.GROUP_ID FROM REPORT LEFT JOIN REPORT_BASE ON (REPORT.NAME = REPORT_BASE.NAME) WHERE REPORT.REPORT = '" & Replace(Me.Report, "'", "''") & "'" & _
                " AND REPORT_BASE.CONTROL_TYPE <> 'Controls1.ImageBox' AND REPORT_LONG_VALUE <> '' AND REPORT_LONG_VALUE IS NOT NULL AND DELETED = 0")
            End If
            If dbAsyncDB.DataRowCount > 0 Then
                For i As Integer = 0 To dbAsyncDB.DataRowCount - 1
                    dbAsyncDB.GetDataRow(sRows, i)

                    ' A row whose long value text is already a key in dicPrefetch is skipped.
                    If Args.dicPrefetch.ContainsKey(sRows(2)) = False Then

                        ' Only rich text controls pass True to ExtractLongText; every other
                        ' control type passes False.
                        If sRows(0) = "Controls1.RichTextBoxPrintCtrl" Then
                            ExtractLongText(sRows(2), True, sRows(1), sRows(3))
                        Else
                            ExtractLongText(sRows(2), False, sRows(1), sRows(3))
                        End If
                    End If
                Next
            End If

        End Using 'End dbAsyncDB

    End Sub

    ''' <summary>
    ''' Writes the size into the REPORT_OPTIONS row for this report; for example, 800 by 600 is
    ''' stored as the strings "800" and "600". Any non-blank text from Update is appended to
    ''' sInternError, and the function then returns False.
    ''' </summary>
    Private Function SaveReportSize(ByVal oSize As Drawing.Size) As Boolean
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = Me.ReportDatabaseSchema & ".REPORT_OPTIONS"
        Else
            dbData.DataTableName = "REPORT_OPTIONS"
        End If
        dbData.ClearDataSet()
        dbData.ClearValues()
        dbData.AddValue("REPORT", Me.Report, True, False)
        dbData.AddValue("SIZE_WIDTH", oSize.Width.ToString, False, False)
        dbData.AddValue("SIZE_HEIGHT", oSize.Height.ToString, False, False)
        Dim sError As String = dbData.Update("REPORT,SIZE_WIDTH,SIZE_HEIGHT", dbData.GetValueString, "1", "", False)
        If String.IsNullOrWhiteSpace(sError) = False Then
            Me.sInternError &= sError
            Return False
        Else
            Return True
        End If

    End Function

#Region " LoadData"

    ''' <summary>
    ''' Numbers this report's non-deleted groups 0, 1, 2 in order of DATE_ADDED, keeps them in
    ''' dicData, and raises Loaded with the count only if the query gave no error. It returns the
    ''' error text, which is empty on success.
    ''' </summary>
    Private Function LoadReportData() As String
        Dim sRow() As String = Nothing
        'Get the numbers of rows
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = Me.ReportDatabaseSchema & ".REPORT"
        Else
            dbData.DataTableName = "REPORT"
        End If

        dbData.ClearDataSet()
        ' A new dictionary replaces the previous one, so the numbering starts again at 0 on each
        ' load.
        dicData = New Dictionary(Of Integer, String)
        sInternError = ""
        Dim sSel As String
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            sSel = "SELECT DISTINCT GROUP_ID, DATE_ADDED FROM " & Me.ReportDatabaseSchema & ".REPORT "
        Else
            sSel = "SELECT DISTINCT GROUP_ID, DATE_ADDED FROM REPORT "
        End If
        ' DISTINCT covers the pair of columns, so a group added at two dates comes back twice. For
        ' example, G1 then G2 then G1 gives dicData {0: G1, 1: G2}, because the ContainsValue
        ' check keeps only the first G1.
        sInternError = dbData.SqlDataSet(sSel & "WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0 ORDER BY DATE_ADDED")
        Dim nCount As Integer = 0
        For i = 0 To dbData.DataRowCount - 1
            dbData.GetDataRow(sRow, i)
            If dicData.ContainsValue(sRow(0)) = False Then
                dicData.Add(nCount, sRow(0))
                nCount += 1
            End If
        Next

        NumberOfRows = dicData.Count
        If NumberOfRows < 0 Then NumberOfRows = 0

        If String.IsNullOrWhiteSpace(sInternError) Then
            Dim oArgs As New IntegerEventArgs
            oArgs.nInteger = NumberOfRows

            RaiseEvent Loaded(Me, oArgs)
        End If

        Return sInternError
    End Function


    ''' <summary>
    ''' Depth-first search that stops at the first match in pre-order. oReturnControl must be
    ''' Nothing on entry, or nothing is searched. Once a match is found, later siblings are still
    ''' looped over but not searched.
    ''' </summary>
    Private Sub GetControls(ByVal oControls As Control.ControlCollection, ByVal sName As String, ByRef oReturnControl As Control)
        For Each oControl As Control In oControls
            If oReturnControl Is Nothing Then
                GetControl(oControl, sName, oReturnControl)
            End If
        Next
    End Sub

    Private Sub GetControl(ByVal oControl As Control, ByVal sName As String, ByRef oReturnControl As Control)
        If oControl.Name = sName Then
            oReturnControl = oControl
        End If

        'If it's a panel or tab page, get its controls
        If oControl.HasChildren = True AndAlso oReturnControl Is Nothing Then
            GetControls(oControl.Controls, sName, oReturnControl)
        End If
    End Sub

    Private Sub ChangeEditable(ByVal bEditable As Boolean, ByRef oRoot As Control)
        sInternError = ""
        ' The root control is the frame handel it first

        Dim oFrame As Frame = DirectCast(oRoot, Frame)
        If oFrame IsNot Nothing Then
            oFrame.Editable = bEditable

            'Handle its child controls
            ControlsChangeEditable(oFrame.Controls, bEditable)
        End If

    End Sub

    Private Sub ControlsChangeEditable(ByVal oControls As Control.ControlCollection, ByVal bEditable As Boolean)
        For Each oControl As Control In oControls

            ControlChangeEditable(oControl, bEditable)

        Next
    End Sub

    Private Sub ControlChangeEditable(ByVal oControl As Control, ByVal bEditable As Boolean)

        ' Matching is on the exact full type name, so subclasses and unlisted types keep their
        ' Editable value, though their children are still visited.
        Select Case oControl.GetType.ToString
            Case "Controls1.Frame"
                DirectCast(oControl, Controls1.Frame).Editable = bEditable
            Case "Controls1.Panel"
                DirectCast(oControl, Controls1.Panel).Editable = bEditable
            Case "Controls1.Label"
                DirectCast(oControl, Controls1.Label).Editable = bEditable
            Case "Controls1.DataField"
                DirectCast(oControl, Controls1.DataField).Editable = bEditable
            Case "Controls1.RichTextBoxPrintCtrl"
                DirectCast(oControl, Controls1.RichTextBoxPrintCtrl).Editable = bEditable
            Case "Controls1.MaskedTextBox"
                DirectCast(oControl, Controls1.MaskedTextBox).Editable = bEditable
            Case "Controls1.ComboBox"
                DirectCast(oControl, Controls1.ComboBox).Editable = bEditable
            Case "Controls1.CheckBox"
                DirectCast(oControl, Controls1.CheckBox).Editable = bEditable
            Case "Controls1.RadioButton"
                DirectCast(oControl, Controls1.RadioButton).Editable = bEditable
            Case "Controls1.PushButton"
                DirectCast(oControl, Controls1.PushButton).Editable = bEditable
            Case "Controls1.NumericUpDown"
                DirectCast(oControl, Controls1.NumericUpDown).Editable = bEditable
            Case "Controls1.DateTimePicker"
                DirectCast(oControl, Controls1.DateTimePicker).Editable = bEditable
            Case "Controls1.TabControl"
                DirectCast(oControl, Controls1.TabControl).Editable = bEditable
            Case "Controls1.ToggleSwitch"
                DirectCast(oControl, Controls1.ToggleSwitch).Editable = bEditable
            Case "Controls1.ImageBox"
                Dim oImagebox As Controls1.ImageBox = DirectCast(oControl, Controls1.ImageBox)
                oImagebox.Editable = bEditable
                ' A border marks an image box that allows copy and paste while it is read-only; in
                ' every other case the border is removed.
                If oImagebox.AllowCopyPaste = True And bEditable = False Then
                    oImagebox.BorderStyle = BorderStyle.FixedSingle
                Else
                    oImagebox.BorderStyle = BorderStyle.None
                End If

        End Select

        ' This runs after the control's own setting, so nested Frames and Panels get their own
        ' flag and also pass it to their children.
        If oControl.HasChildren = True Then
            Me.ControlsChangeEditable(oControl.Controls, bEditable)
        End If
    End Sub

    ''' <summary>
    ''' Deletes every REPORT_BASE row for this report and then saves the root frame's children. The
    ''' root itself is not passed to ControlSaveControls. An error from the delete is appended to
    ''' sInternError, but saving continues anyway.
    ''' </summary>
    Private Sub SaveControls(ByRef oRoot As Control)
        sInternError = ""
        dbData.ClearDataSet()

        dicControlNames.Clear()
        oChangeNameList.Clear()

        'Delete the old report
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = Me.ReportDatabaseSchema & ".REPORT_BASE"
            sInternError &= dbData.ExecuteSql("DELETE FROM " & Me.ReportDatabaseSchema & ".REPORT_BASE WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
        Else
            dbData.DataTableName = "REPORT_BASE"
            sInternError &= dbData.ExecuteSql("DELETE FROM REPORT_BASE WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
        End If
        ' The root control is the frame handel it first
        Dim oFrame As Frame = DirectCast(oRoot, Frame)
        ' DirectCast throws here if oRoot is not a Frame.
        Me.ControlsSaveControls(oFrame.Controls)

    End Sub

    Private Sub ControlsSaveControls(ByVal oControls As Control.ControlCollection)
        For Each oControl As Control In oControls

            ' Each child is handed to ControlSaveControls in collection order.
            ControlSaveControls(oControl)

        Next
    End Sub

#End Region


End Class
