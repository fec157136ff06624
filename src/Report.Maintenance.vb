' Maintenance operations for a report whose layout and data live in the REPORT, REPORT_INDEX,
' REPORT_BASE, REPORT_OPTIONS and REPORT_CATALOG tables. Every query puts ReportDatabaseSchema and
' a dot before the table name when that schema is not blank. The primary-key index is cached in
' dicPrimaryKeys, mapping each primary key to its GUID. LoadPrimaryKeys rebuilds it,
' RefreshPrimaryKeyControls pushes it to the GUI, and SaveActualPrimaryKey keeps it in step with
' REPORT_INDEX. Batch operations run on a freshly loaded copy of the report, which loads and saves
' every record in turn. Layout queries walk the REPORT_BASE parent/child tree to list columns and
' radio button groups.
Imports System
Imports Controls1
Imports System.Collections.Generic
Imports System.Windows.Forms

Partial Public Class Report
	Implements IDisposable

        'local variable(s) to hold property value(s)
		
        Public Sub RefreshPrimaryKeyControls()

            'This needs to be run after reset()
            'After all record holding elements have been modified.....
            LoadPrimaryKeys()

            'Reset all primary list controls value....
            ControlsResetPrimaryList(Root, "")

            'And update the total number of primary keys available...
            NumberOfRows = dicPrimaryKeys.Count

            'And send back a new number of rows value back to the GUI
            'as well
            Dim oEvent As New IntegerEventArgs
            ' The count comes from the freshly rebuilt dicPrimaryKeys, so this call must follow
            ' LoadPrimaryKeys for the GUI to receive the current number of keys.
            oEvent.nInteger = NumberOfRows
            RaiseEvent DataRows(Me, oEvent)

        End Sub

		''' <summary>
		''' With bExecute False, a second Report is built on a new root frame, loaded from this
		''' connection, and asked to do the real work with bExecute True. With True, every record is
		''' loaded and saved back in turn, and the record that was current is restored at the end.
		''' The return value is the concatenated error text of all loads and saves, and an empty
		''' string means none were reported.
		''' </summary>
		Public Function FillMissingFields(ByVal bExecute As Boolean) As String
			' Errors are appended with &= below, so the text left by a previous call has to be
			' cleared first.
			sInternError = ""
			
			If bExecute = False Then
				'We need to create a new report and display it in edit mode
				Dim oFrame As New Frame
				' GetColumnOrder uses Root.Name as the PARENT value in REPORT_BASE queries, so the
				' new root frame is named before the copy loads its layout.
				oFrame.Name = "frMain"
				
				Dim oReport As New Report
				oReport.Root = oFrame
				' The copy must read the same schema and use the same password as this report, or
				' it would load a different set of tables.
				oReport.ReportDatabaseSchema = ReportDatabaseSchema
				oReport.DataPass = sCryptPass
				oReport.LoadReport(Me.tConnection)
				
				' The recursion is only one level deep, because the True branch never calls this
				' method again.
				oReport.FillMissingFields(True)
				
				' Only the elapsed time is carried back from the copy, so the caller can show how
				' long the batch took.
				Me.LastEventTime = oReport.LastEventTime
				
			Else
				
				Dim oTimer As New xxlTimer
				oTimer.Start()
				' LoadData(i) below moves the current record, so the GUID is saved here and
				' reloaded after the loop.
				Dim sMyCurrRecord As String = Me.ActualGuid
				
				Using oForm As New ShowStat
					' The progress form is shown only for more than 50 records, but the Using
					' block disposes it in either case.
					If dicData.Count > 50 Then
						oForm.Show()
					End If
                    For i As Integer = 0 To dicData.Count - 1
                        ' Percent is a Double division rounded by CType. For example, i = 25 with
                        ' 200 records gives 12.5, which rounds to even as 12. The last pass uses i
                        ' = count - 1, so the value never reaches 100.
                        oForm.SetStatValue(CType((i / dicData.Count * 100), Integer))
                        ' Records are loaded by index here, and each one is saved right away. Load
                        ' and save errors pile up in sInternError and do not stop the loop.
                        sInternError &= Me.LoadData(i)
                        ' Lets pending window messages run, such as painting the progress form,
                        ' between the load and the save of each record.
                        System.Windows.Forms.Application.DoEvents()
                        sInternError &= Me.SaveData(False)
                    Next i
				End Using
				
				' The current record is restored by GUID, using the value captured before the
				' loop.
				sInternError &= Me.LoadData(sMyCurrRecord)
				
				oTimer.Stop()
				Me.LastEventTime = oTimer.TimerResultTime()
			End If
	
			Return sInternError
			
		End Function
				
		''' <summary>
		''' Follows the same two-phase pattern as FillMissingFields. The format flags are set first,
		''' so the copy built in the False branch receives them through its own call with the same
		''' arguments.
		''' </summary>
		Public Function ChangePictureImageFormat(ByVal bExecute As Boolean, _
				ByVal oFormat As PictureImageFormat, ByVal bSize As Boolean) As String
			sInternError = ""
			
			' The three settings are written before branching and nothing in this method clears
			' them, so they stay in force on this instance after it returns.
			bChangePictureImageFormat = True
			bSizeToFit = bSize
			Me.SaveImageFormat = oFormat
			
			If bExecute = False Then
				'We need to create a new report and display it in edit mode
				Dim oFrame As New Frame
				oFrame.Name = "frMain"
				
				Dim oReport As New Report
				oReport.Root = oFrame
				oReport.ReportDatabaseSchema = ReportDatabaseSchema
				oReport.DataPass = sCryptPass
				oReport.LoadReport(Me.tConnection)
				
				' The copy sets its own flags from these arguments before running the record loop.
				oReport.ChangePictureImageFormat(True, oFormat, bSize)
				
				Me.LastEventTime = oReport.LastEventTime
				
			Else
				
				Dim oTimer As New xxlTimer
				oTimer.Start()
				Dim sMyCurrRecord As String = Me.ActualGuid
				
				Using oForm As New ShowStat
					If dicData.Count > 50 Then
						oForm.Show()
					End If
                    For i As Integer = 0 To dicData.Count - 1
                        oForm.SetStatValue(CType((i / dicData.Count * 100), Integer))
                        sInternError &= Me.LoadData(i)
                        System.Windows.Forms.Application.DoEvents()
                        sInternError &= Me.SaveData(False)
                    Next i
				End Using
				
				sInternError &= Me.LoadData(sMyCurrRecord)
				
				oTimer.Stop()
				Me.LastEventTime = oTimer.TimerResultTime()
			End If
	
			Return sInternError
			
		End Function

		''' <summary>
		''' Searches the controls of the root frame by name and passes the match out through
		''' oControl. The result is True only when a control was found.
		''' </summary>
		Public Function GetControl(ByVal sName As String, ByRef oControl As Control) As Boolean
			sInternError = ""
			' oControl is cleared first, so a False result always comes with oControl set to
			' Nothing.
			oControl = Nothing
			
			' When Root is Nothing the cast yields Nothing and the search is skipped. A Root of
			' any type other than Frame makes the cast throw.
			Dim oFrame As Frame = CType(Root, Frame)
			If oFrame IsNot Nothing Then
				GetControls(oFrame.Controls, sName, oControl)
            End If
            If Not oControl Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Rebuilds dicPrimaryKeys (primary key to GROUP_ID) from REPORT_INDEX for this report,
        ''' filtered by the current foreign key when one is set and sorted by PrimaryKeySort. It
        ''' returns True only when at least one row could not be added, for example a duplicate
        ''' primary key.
        ''' </summary>
        Private Function LoadPrimaryKeys() As Boolean

            LoadPrimaryKeys = False

            Using dbMisc As New Database(tConnection)

                ' DataTableName is set for the Database object even though each query below names
                ' its tables in full.
                If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                    dbMisc.DataTableName = ReportDatabaseSchema & ".REPORT_INDEX"
                Else
                    dbMisc.DataTableName = "REPORT_INDEX"
                End If
                dbMisc.ClearDataSet()
                dbMisc.ClearValues()

                Dim arValue() As String = Nothing
                Dim sLinkTable As String = ""
                Dim sSchemaLinkTable As String = ""
                Dim sOrderBy As String
                ' The two date-updated sorts join REPORT and group by index row, so each primary
                ' key is ordered by the latest DATE_UPDATED of its record's rows. The LEFT JOIN
                ' keeps index rows that have no REPORT rows, and their MAX is NULL.
                Select Case PrimaryKeySort
                    Case PrimaryKeySortFormat.ASC
                        sOrderBy = " ORDER BY PRIMARY_KEY"
                    Case PrimaryKeySortFormat.DESC
                        sOrderBy = " ORDER BY PRIMARY_KEY DESC"
                    Case PrimaryKeySortFormat.ASC_DATE_ADDED
                        sOrderBy = " ORDER BY DATE_ADDED"
                    Case PrimaryKeySortFormat.DESC_DATE_ADDED
                        sOrderBy = " ORDER BY DATE_ADDED DESC"
                    Case PrimaryKeySortFormat.ASC_DATE_UPDATED
                        sOrderBy = " GROUP BY REPORT_INDEX.GROUP_ID, REPORT_INDEX.PRIMARY_KEY ORDER BY MAX(REPORT.DATE_UPDATED)"
                        sLinkTable = " LEFT JOIN REPORT ON (REPORT_INDEX.GROUP_ID = REPORT.GROUP_ID) "
                        ' The joined table gets the same schema prefix as REPORT_INDEX. This
                        ' string is used only by the schema branches below.
                        sSchemaLinkTable = " LEFT JOIN " & ReportDatabaseSchema & ".REPORT ON (REPORT_INDEX.GROUP_ID = REPORT.GROUP_ID) "
                    Case PrimaryKeySortFormat.DESC_DATE_UPDATED
                        sOrderBy = " GROUP BY REPORT_INDEX.GROUP_ID, REPORT_INDEX.PRIMARY_KEY ORDER BY MAX(REPORT.DATE_UPDATED) DESC"
                        sLinkTable = " LEFT JOIN REPORT ON (REPORT_INDEX.GROUP_ID = REPORT.GROUP_ID) "
                        sSchemaLinkTable = " LEFT JOIN " & ReportDatabaseSchema & ".REPORT ON (REPORT_INDEX.GROUP_ID = REPORT.GROUP_ID) "
                    ' Any other sort value adds only a space, so rows come back in whatever order
                    ' the database returns them.
                    Case Else
                        sOrderBy = " "
                End Select

                ' When a foreign key is set, only index rows belonging to it are loaded. This
                ' limits dicPrimaryKeys to the records of the current parent record.
                If Not String.IsNullOrWhiteSpace(sActualForeignKeyId) Then
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        ' The report name has its single quotes doubled for the SQL literal, so
                        ' O'Neil becomes 'O''Neil'.
                        dbMisc.SqlDataSet("Select REPORT_INDEX.GROUP_ID, REPORT_INDEX.PRIMARY_KEY FROM " & ReportDatabaseSchema & ".REPORT_INDEX " & sSchemaLinkTable _
                                    & " WHERE REPORT_INDEX.REPORT = '" & Replace(Me.Report, "'", "''") & "' AND REPORT_INDEX.FOREIGN_KEY = '" & Me.sActualForeignKeyId & "'" & sOrderBy)
                    Else
                        dbMisc.SqlDataSet("SELECT REPORT_INDEX.GROUP_ID, REPORT_INDEX.PRIMARY_KEY FROM REPORT_INDEX " & sLinkTable _
                            & " WHERE REPORT_INDEX.REPORT = '" & Replace(Me.Report, "'", "''") & "' AND REPORT_INDEX.FOREIGN_KEY = '" & Me.sActualForeignKeyId & "'" & sOrderBy)
                    End If
                ElseIf Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                    dbMisc.SqlDataSet("Select REPORT_INDEX.GROUP_ID, REPORT_INDEX.PRIMARY_KEY FROM " & ReportDatabaseSchema & ".REPORT_INDEX " & sSchemaLinkTable _
                                & " WHERE REPORT_INDEX.REPORT = '" & Replace(Me.Report, "'", "''") & "'" & sOrderBy)
                Else
                    dbMisc.SqlDataSet("SELECT REPORT_INDEX.GROUP_ID, REPORT_INDEX.PRIMARY_KEY FROM REPORT_INDEX " & sLinkTable _
                        & " WHERE REPORT_INDEX.REPORT = '" & Replace(Me.Report, "'", "''") & "'" & sOrderBy)
                End If

                Try
                    Me.dicPrimaryKeys.Clear()
                Catch
                End Try
                ' Columns arrive in SELECT order, so arValue(0) is GROUP_ID and arValue(1) is
                ' PRIMARY_KEY. Given rows (g1, "A") and (g2, "A"), the second Add throws, the
                ' function result becomes True, and "A" stays mapped to g1.
                For i As Integer = 0 To dbMisc.DataRowCount - 1
                    dbMisc.GetDataRow(arValue, i)
                    Try
                        Me.dicPrimaryKeys.Add(arValue(1), arValue(0))
                    Catch
                        LoadPrimaryKeys = True
                    End Try
                Next i
            End Using

        End Function

		''' <summary>
		''' Writes the new name into the REPORT column of five tables in this order: options, base,
		''' catalog, index, then data. Each update runs whatever happened to the ones before it.
		''' Me.Report and the cached report list change only if no update reported an error.
		''' </summary>
		Public Function RenameReport(ByVal sNewName As String) As Boolean

			sInternError = ""
			
			If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
				dbData.DataTableName = ReportDatabaseSchema & ".REPORT_OPTIONS"
				' The data set and values are cleared only once. The later updates reuse dbData
				' with just the table name changed.
				dbData.ClearDataSet()
				dbData.ClearValues()
				' The new value goes in as a quoted literal with doubled quotes. The WHERE clause
				' matches the old name, which is still in Me.Report at this point.
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
				
				dbData.DataTableName = ReportDatabaseSchema & ".REPORT_BASE"
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
				
				dbData.DataTableName = ReportDatabaseSchema & ".REPORT_CATALOG"
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
				
				dbData.DataTableName = ReportDatabaseSchema & ".REPORT_INDEX"
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
				
				dbData.DataTableName = ReportDatabaseSchema & ".REPORT"
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
			Else
				dbData.DataTableName = "REPORT_OPTIONS"
				dbData.ClearDataSet()
				dbData.ClearValues()
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
				
				dbData.DataTableName = "REPORT_BASE"
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
				
				dbData.DataTableName = "REPORT_CATALOG"
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
				
				dbData.DataTableName = "REPORT_INDEX"
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
				
				dbData.DataTableName = "REPORT"
				sInternError &= dbData.Update("Report","'" & Replace(sNewName, "'", "''") & "'","", " WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
			End If
			
			' Any error text from any of the five updates makes the rename report failure.
			' Me.Report then keeps the old name.
			If String.IsNullOrWhiteSpace(sInternError) = False Then
				Return False
			End If
			
			' Me.Report is changed only after the database updates, because every WHERE clause
			' above needed the old name.
			Me.Report = sNewName

			'------------------------------------------------
			' Set the reports array to nothing so that when
			' the GUI calls Me.Reports() it gets a fresh 
			' call to get all of the Reports from the database
			'------------------------------------------------
			asReports = Nothing
			
			Return True
			
		End Function
		
		Public Sub SetFirstElementFocus()

            ' Nothing happens when no first input control has been recorded.
            If oFirstImputControl IsNot Nothing Then

                ' The exact runtime type name is compared, so a class derived from
                ' Controls1.ComboBox takes the plain Focus branch.
                If oFirstImputControl.GetType.ToString <> "Controls1.ComboBox" Then
                    oFirstImputControl.Focus()
                Else
                    Dim oCombo As Controls1.ComboBox = CType(oFirstImputControl, Controls1.ComboBox)
                    ' A ComboBox is skipped for focus only when it is a primary-key box with
                    ' PrimaryKeyIndex 0. In every other case it gets focus.
                    If oCombo.PrimaryKey = False OrElse oCombo.PrimaryKeyIndex <> 0 Then
                        oFirstImputControl.Focus()
                    End If
                End If

                ' ControlExecuteFunction runs on the first input control whether or not it
                ' received focus.
                ControlExecuteFunction(oFirstImputControl)
                
            End If

        End Sub

        ''' <summary>
        ''' Counts distinct GROUP_ID values of rows not marked deleted, either for this report or,
        ''' with bFullDatabase, across all reports. The count is the number of rows the query
        ''' returns.
        ''' </summary>
        Public Function GetDataEntryCount(Optional ByVal bFullDatabase As Boolean = False) As Integer
            Using dbMisc As New Database(tConnection)
                If bFullDatabase Then
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED = 0 ")
                    Else
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM REPORT WHERE DELETED = 0 ")
                    End If
                Else
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED = 0 AND REPORT = '" & Replace(Me.Report, "'", "''") & "'")
                    Else
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM REPORT WHERE DELETED = 0 AND REPORT = '" & Replace(Me.Report, "'", "''") & "'")
                    End If
                End If
                ' Returning inside Using still disposes the Database object.
                Return dbMisc.DataRowCount
            End Using
        End Function

        ''' <summary>
        ''' Mirrors GetDataEntryCount with DELETED &lt;&gt; 0. A group with both deleted and
        ''' non-deleted rows is counted by both methods.
        ''' </summary>
        Public Function GetDeletedDataEntryCount(Optional ByVal bFullDatabase As Boolean = False) As Integer
            Using dbMisc As New Database(tConnection)
                If bFullDatabase Then
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED <> 0 ")
                    Else
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM REPORT WHERE DELETED <> 0 ")
                    End If
                Else
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED <> 0 AND REPORT = '" & Replace(Me.Report, "'", "''") & "'")
                    Else
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM REPORT WHERE DELETED <> 0 AND REPORT = '" & Replace(Me.Report, "'", "''") & "'")
                    End If
                End If
                Return dbMisc.DataRowCount
            End Using
        End Function

        ''' <summary>
        ''' Counts distinct groups that have a REPORT_INDEX entry, either for this report or for all
        ''' reports.
        ''' </summary>
        Public Function GetPrimaryKeyCount(Optional ByVal bFullDatabase As Boolean = False) As Integer
            Using dbMisc As New Database(tConnection)
                If bFullDatabase Then
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM " & ReportDatabaseSchema & ".REPORT_INDEX ")
                    Else
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM REPORT_INDEX ")
                    End If
                Else
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM " & ReportDatabaseSchema & ".REPORT_INDEX WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
                    Else
                        dbMisc.SqlDataSet("SELECT DISTINCT GROUP_ID FROM REPORT_INDEX WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
                    End If
                End If
                Return dbMisc.DataRowCount
            End Using
        End Function

        ''' <summary>
        ''' Counts non-deleted groups of this report that have no REPORT_INDEX row, using a LEFT
        ''' JOIN with an IS NULL test. For a report without a primary key it returns 0 without
        ''' querying.
        ''' </summary>
        Public Function GetMissingPrimaryKeyCount() As Integer
            If Me.bPrimaryKey Then
                Using dbMisc As New Database(tConnection)
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        dbMisc.SqlDataSet("SELECT DISTINCT REPORT.GROUP_ID FROM " & ReportDatabaseSchema & ".REPORT " _
                                    & "LEFT JOIN " & ReportDatabaseSchema & ".REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID) " _
                                    & "WHERE REPORT_INDEX.GROUP_ID IS NULL AND REPORT.DELETED = 0 AND REPORT.REPORT = '" _
                                    & Replace(Me.Report, "'", "''") & "'")
                    Else
                        dbMisc.SqlDataSet("SELECT DISTINCT REPORT.GROUP_ID FROM REPORT LEFT JOIN REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID) " _
                            & "WHERE REPORT_INDEX.GROUP_ID IS NULL AND REPORT.DELETED = 0 AND REPORT.REPORT = '" _
                            & Replace(Me.Report, "'", "''") & "'")
                    End If
                    Return dbMisc.DataRowCount
                End Using
            Else
                Return 0
            End If

        End Function

        ''' <summary>
        ''' The function name doubles as the result list. dicColumnOrder is cleared so that group
        ''' names are deduplicated within this call only. The walk starts from the root control's
        ''' name.
        ''' </summary>
        Public Function GetColumnOrder(ByVal bDataColumnsOnly As Boolean, ByVal bGroupNameOnly As Boolean) As List(Of String)
            GetColumnOrder = New List(Of String)
            Me.dicColumnOrder.Clear()
            Me.GetColumnSubOrder(Me.Root.Name, GetColumnOrder, bDataColumnsOnly, bGroupNameOnly)
        End Function

        ''' <summary>
        ''' Adds the children of sControlName in REPORT_BASE to lsColumns, depth first. Siblings
        ''' come top to bottom, then left to right, then by CONTROL_SUB_TYPE, and each child is
        ''' followed at once by its own descendants.
        ''' </summary>
        Private Function GetColumnSubOrder(ByVal sControlName As String, ByRef lsColumns As List(Of String), ByVal bDataColumnsOnly As Boolean, ByVal bGroupNameOnly As Boolean) As Boolean
            Using dbMisc As New Database(tConnection)
                If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                    dbMisc.SqlDataSet("SELECT [NAME], CONTROL_TYPE, VALUE_SUB_FORMAT, SUB_CONTROL_NAME FROM " _
                                & ReportDatabaseSchema & ".REPORT_BASE WHERE REPORT = '" _
                                & Replace(Me.Report, "'", "''") & "' And PARENT = '" & sControlName & "' ORDER BY LOCATION_Y, LOCATION_X, CONTROL_SUB_TYPE")
                Else
                    dbMisc.SqlDataSet("SELECT [NAME], CONTROL_TYPE, VALUE_SUB_FORMAT, SUB_CONTROL_NAME FROM REPORT_BASE WHERE REPORT = '" _
                        & Replace(Me.Report, "'", "''") & "' And PARENT = '" & sControlName & "' ORDER BY LOCATION_Y, LOCATION_X, CONTROL_SUB_TYPE")
                End If

                ' arValue holds NAME, CONTROL_TYPE, VALUE_SUB_FORMAT and SUB_CONTROL_NAME in that
                ' order.
                Dim arValue() As String = Nothing
                For i As Integer = 0 To dbMisc.DataRowCount - 1
                    dbMisc.GetDataRow(arValue, i)
                    ' bDataColumnsOnly drops layout and display controls. bGroupNameOnly replaces
                    ' grouped controls with their group name, added once. For example, radio
                    ' buttons r1 and r2 in group G produce the single entry G.
                    If bDataColumnsOnly Then
                        If Me.IsControlDataControl(arValue(1), arValue(2)) Then
                            If bGroupNameOnly Then

                                If String.IsNullOrWhiteSpace(arValue(3)) Then
                                    lsColumns.Add(arValue(0))
                                ElseIf Not dicColumnOrder.ContainsKey(arValue(3)) Then
                                    dicColumnOrder.Add(arValue(3), "")
                                    lsColumns.Add(arValue(3))
                                End If
                            Else
                                lsColumns.Add(arValue(0))
                            End If
                        End If
                    Else
                        If bGroupNameOnly Then
                            If String.IsNullOrWhiteSpace(arValue(3)) Then
                                lsColumns.Add(arValue(0))
                            ElseIf Not dicColumnOrder.ContainsKey(arValue(3)) Then
                                dicColumnOrder.Add(arValue(3), "")
                                lsColumns.Add(arValue(3))
                            End If
                        Else
                            lsColumns.Add(arValue(0))
                        End If
                    End If

                    'Are we checking a frame or panel...
                    'Do we need to check a panel or frame...
                    If Me.ControlHasCildren(arValue(0)) Then
                        Me.GetColumnSubOrder(arValue(0), lsColumns, bDataColumnsOnly, bGroupNameOnly)
                    End If
                Next i
                Return True
            End Using
        End Function

        ''' <summary>
        ''' True when at least one REPORT_BASE row of this report names sControlName as its PARENT.
        ''' This costs one query per call.
        ''' </summary>
        Private Function ControlHasCildren(ByVal sControlName As String) As Boolean
            Using dbMisc As New Database(tConnection)
                If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                    dbMisc.SqlDataSet("SELECT [NAME] FROM " & ReportDatabaseSchema & ".REPORT_BASE WHERE PARENT = '" & sControlName & "' AND REPORT = '" & Replace(Me.Report, "'", "''") & "'")
                Else
                    dbMisc.SqlDataSet("SELECT [NAME] FROM REPORT_BASE WHERE PARENT = '" & sControlName & "' AND REPORT = '" & Replace(Me.Report, "'", "''") & "'")
                End If
                If dbMisc.DataRowCount > 0 Then
                    Return True
                End If
            End Using
            Return False
        End Function

        ''' <summary>
        ''' Containers and display-only controls count as non-data controls. A ComboBox counts as
        ''' data only when its sub format is "0". Every other type, including unknown ones, counts
        ''' as data.
        ''' </summary>
        Private Function IsControlDataControl(ByVal sControlType As String, ByVal sSubFormat As String) As Boolean
            Select Case sControlType
                Case "Controls1.Frame", "Controls1.Panel", "Controls1.TabControl", "System.Windows.Forms.TabPage"
                    Return False
                Case "Controls1.Label", "Controls1.PushButton", "Controls1.ImageBox"
                    Return False
                Case "Controls1.ComboBox"
                    If sSubFormat = "0" Then
                        Return True
                    Else
                        Return False
                    End If
                Case Else
                    Return True
            End Select
        End Function

        ''' <summary>
        ''' Returns an n by 2 array with the group name in column 0 and the control name in column
        ''' 1, ordered by group and then by name. When no grouped controls exist it returns Nothing.
        ''' </summary>
        Public Function GetRadioButtonGroupMembers() As String(,)
            Dim sResult(,) As String = Nothing
            Using dbMisc As New Database(tConnection)
                If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                    dbMisc.SqlDataSet("SELECT SUB_CONTROL_NAME, [NAME] FROM " & ReportDatabaseSchema & ".REPORT_BASE " _
                                & "WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'" _
                                & " AND SUB_CONTROL_NAME <> '' AND SUB_CONTROL_NAME IS NOT NULL ORDER BY SUB_CONTROL_NAME, [NAME] ")
                Else
                    dbMisc.SqlDataSet("SELECT SUB_CONTROL_NAME, [NAME] FROM REPORT_BASE " _
                        & "WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'" _
                        & " AND SUB_CONTROL_NAME <> '' AND SUB_CONTROL_NAME IS NOT NULL ORDER BY SUB_CONTROL_NAME, [NAME] ")
                End If
                If dbMisc.DataRowCount > 0 Then
                    ReDim sResult(dbMisc.DataRowCount - 1, 1)
                    Dim arValue() As String = Nothing
                    For i As Integer = 0 To dbMisc.DataRowCount - 1
                        dbMisc.GetDataRow(arValue, i)
                        sResult(i, 0) = arValue(0)
                        sResult(i, 1) = arValue(1)
                    Next i
                End If
            End Using
            Return sResult
        End Function

        Public Function GetRadioButtonGroupMembersText() As String(,)
            ' Unlike the other two variants, this one starts as a 1 by 1 array, so with no matches
            ' it returns that array instead of Nothing.
            Dim sResult(0, 0) As String
            Using dbMisc As New Database(tConnection)
                If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                    ' Rows are ordered by group name only, so the order of texts within a group is
                    ' not set by this query.
                    dbMisc.SqlDataSet("SELECT SUB_CONTROL_NAME, CONTROL_TEXT FROM " & ReportDatabaseSchema & ".REPORT_BASE " _
                                & "WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'" _
                                & " AND SUB_CONTROL_NAME <> '' AND SUB_CONTROL_NAME IS NOT NULL ORDER BY SUB_CONTROL_NAME ")
                Else
                    dbMisc.SqlDataSet("SELECT SUB_CONTROL_NAME, CONTROL_TEXT FROM REPORT_BASE " _
                        & "WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'" _
                        & " AND SUB_CONTROL_NAME <> '' AND SUB_CONTROL_NAME IS NOT NULL ORDER BY SUB_CONTROL_NAME ")
                End If
                If dbMisc.DataRowCount > 0 Then
                    ReDim sResult(dbMisc.DataRowCount - 1, 1)
                    Dim arValue() As String = Nothing
                    For i As Integer = 0 To dbMisc.DataRowCount - 1
                        dbMisc.GetDataRow(arValue, i)
                        sResult(i, 0) = arValue(0)
                        sResult(i, 1) = arValue(1)
                    Next i
                End If
            End Using
            Return sResult
        End Function

        ''' <summary>
        ''' Same rows as GetRadioButtonGroupMembers, with CONTROL_TEXT added as column 2. It also
        ''' returns Nothing when there are no matches.
        ''' </summary>
        Public Function GetRadioButtonGroupMembersAll() As String(,)
            Dim sResult(,) As String = Nothing
            Using dbMisc As New Database(tConnection)
                If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                    dbMisc.SqlDataSet("SELECT SUB_CONTROL_NAME, [NAME], CONTROL_TEXT FROM " & ReportDatabaseSchema & ".REPORT_BASE " _
                                & "WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'" _
                                & " AND SUB_CONTROL_NAME <> '' AND SUB_CONTROL_NAME IS NOT NULL ORDER BY SUB_CONTROL_NAME, [NAME] ")
                Else
                    dbMisc.SqlDataSet("SELECT SUB_CONTROL_NAME, [NAME], CONTROL_TEXT FROM REPORT_BASE " _
                        & "WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'" _
                        & " AND SUB_CONTROL_NAME <> '' AND SUB_CONTROL_NAME IS NOT NULL ORDER BY SUB_CONTROL_NAME, [NAME] ")
                End If
                If dbMisc.DataRowCount > 0 Then
                    ReDim sResult(dbMisc.DataRowCount - 1, 2)
                    Dim arValue() As String = Nothing
                    For i As Integer = 0 To dbMisc.DataRowCount - 1
                        dbMisc.GetDataRow(arValue, i)
                        sResult(i, 0) = arValue(0)
                        sResult(i, 1) = arValue(1)
                        sResult(i, 2) = arValue(2)
                    Next i
                End If
            End Using
            Return sResult
        End Function

        ''' <summary>
        ''' For reports with a primary key, saves the current record's key into REPORT_INDEX and
        ''' dicPrimaryKeys. It returns False when the key is blank or already used by another
        ''' record, and True when it is unchanged or newly written. bEmptyKey is set only when the
        ''' report has a primary key.
        ''' </summary>
        Private Function SaveActualPrimaryKey(ByRef bEmptyKey As Boolean) As Boolean
            If Me.bPrimaryKey Then
                Dim sPrimaryKey As String = Me.GetActualPrimaryKey()
                sInternError = ""
                If String.IsNullOrWhiteSpace(sPrimaryKey) Then
                    bEmptyKey = True
                Else
                    bEmptyKey = False
                End If
                Dim bExistsAndIsActualGuid As Boolean = False
                ' The indexer is reached only when ContainsKey is True, thanks to AndAlso. Both
                ' GUIDs are trimmed before they are compared.
                If Me.dicPrimaryKeys.ContainsKey(sPrimaryKey) AndAlso ActualGuid.Trim = Me.dicPrimaryKeys(sPrimaryKey).Trim Then
                    bExistsAndIsActualGuid = True
                End If
                ' A new index row is written only for a non-blank key that exists nowhere yet. A
                ' key already mapped to this record's GUID goes to the True branch below instead.
                If Not String.IsNullOrWhiteSpace(sPrimaryKey) AndAlso Not Me.ExistPrimaryKey(sPrimaryKey) AndAlso bExistsAndIsActualGuid = False Then
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        dbData.DataTableName = ReportDatabaseSchema & ".REPORT_INDEX"
                        dbData.ClearDataSet()
                        ' Removes this record's old index row first, so the record keeps a single
                        ' entry in REPORT_INDEX.
                        sInternError &= dbData.ExecuteSql("DELETE FROM " & ReportDatabaseSchema & ".REPORT_INDEX WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "' AND GROUP_ID = '" & ActualGuid & "'")
                    Else
                        dbData.DataTableName = "REPORT_INDEX"
                        dbData.ClearDataSet()
                        sInternError &= dbData.ExecuteSql("DELETE FROM REPORT_INDEX WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "' AND GROUP_ID = '" & ActualGuid & "'")
                    End If
                    ' Remove returns False without throwing when the key is not in the dictionary.
                    Me.dicPrimaryKeys.Remove(sPrimaryKey)
                    ' The insert is attempted only when the delete reported no error.
                    If String.IsNullOrWhiteSpace(sInternError) Then
                        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                            dbData.DataTableName = ReportDatabaseSchema & ".REPORT_INDEX"
                        Else
                            dbData.DataTableName = "REPORT_INDEX"
                        End If
                        dbData.ClearDataSet()
                        dbData.ClearValues()
                        dbData.AddValue("GROUP_ID", ActualGuid, True)
                        dbData.AddValue("REPORT", Me.Report, True)
                        dbData.AddValue("PRIMARY_KEY", sPrimaryKey, True)
                        Dim sSql As String = ""
                        If Not String.IsNullOrWhiteSpace(sActualForeignKeyId) Then
                            dbData.AddValue("FOREIGN_KEY", sActualForeignKeyId, True)
                            ' Plain assignment is enough here, because sInternError was empty at
                            ' the check above.
                            sInternError = dbData.Insert("GROUP_ID,REPORT,PRIMARY_KEY,FOREIGN_KEY", dbData.GetValueString)
                            ' The new index row takes DATE_ADDED as the earliest and DATE_UPDATED
                            ' as the latest of the REPORT rows whose GROUP_ID equals the foreign
                            ' key.
                            sSql &= "UPDATE " & If(String.IsNullOrWhiteSpace(ReportDatabaseSchema), "", ReportDatabaseSchema & ".") & "REPORT_INDEX SET DATE_ADDED =  (SELECT MIN(DATE_ADDED) FROM " & If(String.IsNullOrWhiteSpace(ReportDatabaseSchema), "", ReportDatabaseSchema & ".") & "REPORT WHERE GROUP_ID = '" & sActualForeignKeyId
                            sSql &= "'), DATE_UPDATED = (SELECT MAX(DATE_UPDATED) FROM " & If(String.IsNullOrWhiteSpace(ReportDatabaseSchema), "", ReportDatabaseSchema & ".") & "REPORT WHERE GROUP_ID = '" & sActualForeignKeyId
                            sSql &= "') WHERE  GROUP_ID = '" & ActualGuid & "' AND FOREIGN_KEY = '" & sActualForeignKeyId & "' "
                            sInternError &= dbData.ExecuteSql(sSql)
                        Else
                            sInternError = dbData.Insert("GROUP_ID,REPORT,PRIMARY_KEY", dbData.GetValueString)
                        End If
                        ' If this GUID is still stored under its old key, the cache is rebuilt
                        ' from the database. For example, with {"A" to g1} and the key changed to
                        ' "B", the reload gives {"B" to g1}. Otherwise the new pair is simply
                        ' added.
                        If Me.dicPrimaryKeys.ContainsValue(Me.ActualGuid) Then
                            Call Me.LoadPrimaryKeys()
                        Else
                            Me.dicPrimaryKeys.Add(sPrimaryKey, Me.ActualGuid)
                        End If
                    End If
                ElseIf bExistsAndIsActualGuid Then
                    Return True
                Else
                    Return False
                End If
            End If
            ' Reached after the insert path or when the report has no primary key. Insert errors
            ' are left in sInternError and do not change this result.
            Return True
        End Function

	End Class
