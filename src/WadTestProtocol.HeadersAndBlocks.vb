' Builds the header and case-header rows of the printed test protocol, loads test blocks from the
' database, and lets the user move blocks from the available grid into the print grid. The report
' and case headers reuse the one shared tDocument template of the DocumentPrinting object,
' changing only some of its properties before each Add call, so a setting made for one row carries
' over to the rows after it. GetTestblock queries the substances of one block number that is valid
' on a given date, and adds six empty columns named from the configured time options. Adding,
' dropping, removing or deleting a print block recomputes the page count through PrintTest(False)
' and shows it in dfPrintPages; clearing the print grid sets the count to zero instead. The rbTyp1
' choice decides which test types are listed and which six time options name the columns.
Partial Public Class WadTestProtocol
    Inherits System.Windows.Forms.Form

#Region "- Types and variables "
#End Region

#Region "- Control declarations "
#End Region

#Region "- Report header "
    ''' <summary>
    ''' Only the first line of the configured header is printed: splitting on the line-feed
    ''' character and trimming turns "Lab" &amp; vbCrLf &amp; "Room 2" into "Lab", because Trim also
    ''' drops the trailing carriage return left before the line feed.
    ''' </summary>
    Private Sub GetReportHeader(ByRef oPrintDocument As DocumentPrinting)
        Dim sHeader As String

        'Get header first line
        oPrintDocument.tDocument.oFont = New Font(Font.FontFamily, 8.25)
        ' GetHeader returns an empty string when the option is missing or fails, and then the
        ' whole text header is skipped; the font set just above still stays on tDocument for the
        ' patient row.
        sHeader = GetHeader()
        If Not String.IsNullOrEmpty(sHeader) Then
            sHeader = sHeader.Split(Convert.ToChar(Keys.LineFeed))(0).Trim() & Environment.NewLine

            ' Positions 0, 1 and 2 map to left, centre and right. Any other number matches no
            ' case, so the alignment left on tDocument by an earlier use is kept. Without the
            ' option, the text is left-aligned.
            If Options.ContainsKey("HeaderPosition") Then
                Select Case Convert.ToInt32(Options("HeaderPosition"))
                    Case 0 : oPrintDocument.tDocument.sColumnAlignments = "l"
                    Case 1 : oPrintDocument.tDocument.sColumnAlignments = "c"
                    Case 2 : oPrintDocument.tDocument.sColumnAlignments = "r"
                End Select
            Else
                oPrintDocument.tDocument.sColumnAlignments = "l"
            End If

            oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
            oPrintDocument.tDocument.oData = sHeader
            oPrintDocument.AddHeader(oPrintDocument.tDocument)
            oPrintDocument.AddHeader2(oPrintDocument.tDocument)
        End If

        ' The patient row goes only into the second header, as a one-column array row at full
        ' width, with the margin of 6 that the case rows also use.
        If cbPatientHeader.Checked Then
            Dim oTexts As String()
            ReDim oTexts(0)
            oTexts(0) = oLanguage.CT("Fall")
            oPrintDocument.tDocument.nMargin = 6
            oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
            ' Clone hands the document its own copy of the array rather than the local one.
            oPrintDocument.tDocument.oData = oTexts.Clone()
            oPrintDocument.tDocument.sColumnWidths = "100"
            oPrintDocument.tDocument.sColumnAlignments = "l"
            oPrintDocument.tDocument.sFontStyles = "r"
            oPrintDocument.AddHeader2(oPrintDocument.tDocument)
        End If
    End Sub
#End Region

#Region "- Case header "
    ''' <summary>
    ''' Adds eight bordered label rows. Rows one to five use two columns of 50 each, rows six and
    ''' seven use one column of 100, and row eight goes back to two columns. Margin, border, font,
    ''' alignments and visibility are set only for the first row and then carry through every later
    ''' row, because tDocument is never reset.
    ''' </summary>
    Private Sub GetCaseHeader(ByRef oPrintDocument As DocumentPrinting)
        Dim oTexts(1) As String

        'Line 1
        oTexts(0) = oLanguage.CT("Fall-Nr.")
        oTexts(1) = oLanguage.CT("KIS Pat-ID (Stamm-Nr.)")
        oPrintDocument.tDocument.nMargin = 6
        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
        ' oTexts is overwritten for each following row, so each row gets a cloned copy. This keeps
        ' an earlier row from showing later texts if the document holds on to the array it is
        ' given.
        oPrintDocument.tDocument.oData = oTexts.Clone()
        oPrintDocument.tDocument.sColumnAlignments = "l,l"
        oPrintDocument.tDocument.sColumnVisibles = "v,v"
        oPrintDocument.tDocument.sColumnWidths = "50,50"
        oPrintDocument.tDocument.sFontStyles = "r,r"
        oPrintDocument.tDocument.bBorder = True
        oPrintDocument.tDocument.oFont = New Font(Font.FontFamily, 8.25)
        oPrintDocument.AddDocument(oPrintDocument.tDocument)

        'Line 2
        oTexts(0) = oLanguage.CT("Name")
        oTexts(1) = oLanguage.CT("Strasse")
        oPrintDocument.tDocument.oData = oTexts.Clone()
        oPrintDocument.tDocument.sFontStyles = "r,r"
        oPrintDocument.AddDocument(oPrintDocument.tDocument)

        'Line 3
        oTexts(0) = oLanguage.CT("Vorname")
        oTexts(1) = oLanguage.CT("Ort")
        oPrintDocument.tDocument.oData = oTexts.Clone()
        oPrintDocument.tDocument.sFontStyles = "r,r"
        oPrintDocument.AddDocument(oPrintDocument.tDocument)

        'Line 4
        oTexts(0) = oLanguage.CT("Geburtsdatum")
        oTexts(1) = oLanguage.CT("Untersuchungs Datum")
        oPrintDocument.tDocument.oData = oTexts.Clone()
        oPrintDocument.AddDocument(oPrintDocument.tDocument)

        'Line 5
        oTexts(0) = oLanguage.CT("Telefon (Arbeit)")
        oTexts(1) = oLanguage.CT("Telefon (Privat)")
        oPrintDocument.tDocument.oData = oTexts.Clone()
        oPrintDocument.AddDocument(oPrintDocument.tDocument)

        'Line 6
        ReDim oTexts(0)
        oTexts(0) = oLanguage.CT("1. aktueller Beruf")
        ' Options("HFG") is read as a Boolean. When it is set and true, the first occupation row
        ' gets the gender string with True and the second row with False; otherwise the two are
        ' swapped. Either way the two rows always receive opposite flags.
        If Options.ContainsKey("HFG") AndAlso Options("HFG") Then
            oTexts(0) &= " " & WadFunctions.GetGenderString(tConnection, bNorvivex, True, bExtendedGender, sLanguageId)
        Else
            oTexts(0) &= " " & WadFunctions.GetGenderString(tConnection, bNorvivex, False, bExtendedGender, sLanguageId)
        End If
        oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
        oPrintDocument.tDocument.oData = oTexts.Clone()
        If rbPrintText.Checked Then
            oPrintDocument.tDocument.sColumnWidths = "100"
        Else
            oPrintDocument.tDocument.sColumnWidths = "100"
        End If
        oPrintDocument.AddDocument(oPrintDocument.tDocument)

        'Line 7
        oTexts(0) = oLanguage.CT("2. weiterer Beruf")
        ' The flags here are the reverse of the first occupation row, so each HFG setting gives
        ' one True and one False across the two rows.
        If Options.ContainsKey("HFG") AndAlso Options("HFG") Then
            oTexts(0) &= " " & WadFunctions.GetGenderString(tConnection, bNorvivex, False, bExtendedGender, sLanguageId)
        Else
            oTexts(0) &= " " & WadFunctions.GetGenderString(tConnection, bNorvivex, True, bExtendedGender, sLanguageId)
        End If
        oPrintDocument.tDocument.oData = oTexts.Clone()
        oPrintDocument.AddDocument(oPrintDocument.tDocument)

        'Line 8
        ReDim oTexts(1)
        oTexts(0) = oLanguage.CT("7. Hauptdiagnose")
        oTexts(1) = oLanguage.CT("8. Nebendiagnose")
        oPrintDocument.tDocument.oData = oTexts.Clone()
        oPrintDocument.tDocument.sColumnWidths = "50,50"
        oPrintDocument.AddDocument(oPrintDocument.tDocument)
    End Sub
#End Region

#Region "- Get header "
    ''' <summary>
    ''' Any failure ends in the empty-string result: a missing key, or a stored Nothing whose
    ''' ToString throws.
    ''' </summary>
    Private Function GetHeader() As String
        Try
            Return Options("Header").ToString()
        Catch
        End Try
        Return ""
    End Function
#End Region

#Region "- Open editor "
    ''' <summary>
    ''' Uses the configured editor when its path names an existing file, and passes the target file
    ''' in double quotes so a path with spaces stays one argument. With no usable editor, or if
    ''' starting it throws, the file is opened through Functions.OpenApplication instead.
    ''' </summary>
    Public Sub OpenEditor(sFile As String)
        Dim sEditor As String
        Try
            sEditor = Options("EditorPath").ToString
        Catch
            sEditor = ""
        End Try
        If Not Files.ExistFile(sEditor) Then
            Functions.OpenApplication(sFile, ProcessWindowStyle.Normal)
            Exit Sub
        End If
        Try
            ' Disposing the Process object only frees the component's resources; the editor that
            ' was started keeps running.
            Using tProcess As New System.Diagnostics.Process()
                tProcess.StartInfo.FileName = sEditor
                tProcess.StartInfo.Arguments = """" & sFile & """"
                tProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                tProcess.Start()
            End Using
        Catch
            Functions.OpenApplication(sFile, ProcessWindowStyle.Normal)
        End Try
    End Sub
#End Region

#Region "- Get data from testblock "
    ''' <summary>
    ''' Result columns by index: 0 position, 1 substance name, 2 orderid aliased concentration2, 3
    ''' concentration, 4 vehicle short name, then six empty time columns. The fill-in loop below
    ''' relies on indexes 2 and 3.
    ''' </summary>
    Private Function GetTestblock(ByVal nBlock As Integer, ByVal sDate As String) As DataSet
        Dim sSql As String

        sSql = "SELECT tblBlocksubst.[position], tblSubstance.substancename, tblTestsubst.orderid AS concentration2, tblTestsubst.concentration,  tblVehicleCat.vehicle_short "
        If rbTyp1.Checked() Then
            ' The option value is turned into an Integer and then a Char (65 becomes "A"), which
            ' is looked up in dicTimeId to name the column. If the option is missing or can't be
            ' converted, or the Char has no dictionary entry, the Catch names the column after its
            ' slot instead; a missing default_time_1 gives the column [1].
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_1")))) & "] " : Catch : sSql &= ",'' AS [1] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_2")))) & "] " : Catch : sSql &= ",'' AS [2] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_3")))) & "] " : Catch : sSql &= ",'' AS [3] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_4")))) & "] " : Catch : sSql &= ",'' AS [4] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_5")))) & "] " : Catch : sSql &= ",'' AS [5] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_6")))) & "] " : Catch : sSql &= ",'' AS [6] " : End Try
        Else
            ' The other test type reads options 7 to 12, but its fallback column names are still 1
            ' to 6.
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_7")))) & "] " : Catch : sSql &= ",'' AS [1] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_8")))) & "] " : Catch : sSql &= ",'' AS [2] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_9")))) & "] " : Catch : sSql &= ",'' AS [3] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_10")))) & "] " : Catch : sSql &= ",'' AS [4] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_11")))) & "] " : Catch : sSql &= ",'' AS [5] " : End Try
            Try : sSql &= ",'' AS [" & dicTimeId(Convert.ToChar(CInt(Options("default_time_12")))) & "] " : Catch : sSql &= ",'' AS [6] " : End Try
        End If
        ' The LEFT JOIN chain starts at tblBlock, so a block with no substances still returns one
        ' row, with null substance fields. The vehicle join is restricted to the current language.
        sSql &= "FROM (((((tblBlock LEFT JOIN tblBlocksubst ON (tblBlock.blockid = tblBlocksubst.blockid)) "
        sSql &= "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
        sSql &= "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
        sSql &= "LEFT JOIN tblVehicleCat ON (tblTestsubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " & sLanguageId & ")) "
        sSql &= "LEFT JOIN tblManufacture ON (tblTestsubst.manufactureid = tblManufacture.manufactureid)) "
        ' The date literal is written in the syntax of the database in use: quoted with a
        ' T00:00:00 time for SQL Server, between # signs for Access, and quoted as given for any
        ' other type. A block matches when the date is at or after block_from and before block_to,
        ' or when block_to is null. The upper bound is exclusive, so a block whose block_to equals
        ' the date is not returned.
        Select Case tConnection.nDatabaseTypeIndex
            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                sSql &= "WHERE ((" & "'" & sDate & "T00:00:00'" & " >= block_from AND " & "'" & sDate & "T00:00:00'" & " < block_to) OR (" & "'" & sDate & "T00:00:00'" & " >= block_from AND block_to IS NULL) "
            Case DB_Connection.eDatabaseType.DB_ACCESS_2000, DB_Connection.eDatabaseType.DB_ACCESS_2007
                sSql &= "WHERE ((" & "#" & sDate & "#" & " >= block_from AND " & "#" & sDate & "#" & " < block_to) OR (" & "#" & sDate & "#" & " >= block_from AND block_to IS NULL) "
            Case Else
                sSql &= "WHERE ((" & "'" & sDate & "'" & " >= block_from AND " & "'" & sDate & "'" & " < block_to) OR (" & "'" & sDate & "'" & " >= block_from AND block_to IS NULL) "
        End Select
        ' The leading parenthesis closes the date condition, so the block-number test applies to
        ' both of its alternatives.
        sSql &= ") AND tblBlock.blocknr = " & nBlock.ToString() & " ORDER BY tblBlocksubst.[position] "

        Using tDatabase As New Database(tConnection, "tblBlock")
            tDatabase.SqlDataSet(sSql)
            ' Rows with an empty concentration2 get a value derived from the concentration column.
            ' A failure on one row is swallowed, so that row keeps its value and the loop goes on.
            For i As Integer = 0 To tDatabase.DataRowCount() - 1
                Try
                    If String.IsNullOrEmpty(tDatabase.GetDataRowItem(2, i)) Then
                        tDatabase.SetDataRowItem(i, 2, WadFunctions.GetConcentration(tDatabase.GetDataRowItem(3, i), ""))
                    End If
                Catch
                End Try
            Next i
            ' The copy is returned because tDatabase is disposed when the Using block ends.
            Return tDatabase.GetDataSet().Copy()
        End Using
    End Function
#End Region

#Region "- Drag, drop and delete testblocks "
    ''' <summary>
    ''' Double-clicks are ignored. A drag starts only for the left button on a data cell, since
    ''' header cells report an index of -1. The row is passed as drag data, but the drop handler
    ''' ignores it and reads tblBlock's selection.
    ''' </summary>
    Private Sub tblBlock_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles tblBlock.MouseDown

        If e.Clicks > 1 Then Exit Sub

        Try
            Dim position As Point = tblBlock.PointToClient(Control.MousePosition)
            Dim hitTestInfo As System.Windows.Forms.DataGridView.HitTestInfo = tblBlock.HitTest(position.X, position.Y)

            If (hitTestInfo.ColumnIndex > -1 AndAlso hitTestInfo.RowIndex > -1 AndAlso e.Button = System.Windows.Forms.MouseButtons.Left) Then
                tblBlock.DoDragDrop(tblBlock.Rows(hitTestInfo.RowIndex), System.Windows.Forms.DragDropEffects.Copy)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Every effect is accepted whatever the dragged data is; the drop handler does its own checks.
    ''' </summary>
    Private Sub tblBlock_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tblBlock.DragEnter
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub tblBlock_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tblBlock.DragOver
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub tblPrintBlock_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tblPrintBlock.DragEnter
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub tblPrintBlock_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tblPrintBlock.DragOver
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub tblBlock_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tblBlock.DragDrop
    End Sub

    ''' <summary>
    ''' Copies each selected tblBlock row into the print grid unless a row with the same text in
    ''' column 0 is already there, then clears the selection and recomputes the page count. This is
    ''' the same logic as AddBlock.
    ''' </summary>
    Private Sub tblPrintBlock_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tblPrintBlock.DragDrop
        Dim bFound As Boolean

        For i As Integer = 0 To tblBlock.Rows.Count - 1
            If tblBlock.Rows(i).Selected Then
                bFound = False
                For j As Integer = 0 To tblPrintBlock.Rows.Count - 1
                    ' Blocks are matched by the text of their number only. When the full history
                    ' is listed, several versions share one number, and only the first selected
                    ' version of that number is added.
                    If tblBlock.Rows(i).Cells(0).Value.ToString() = tblPrintBlock.Rows(j).Cells(0).Value.ToString() Then
                        bFound = True
                        Exit For
                    End If
                Next j
                If bFound = False Then
                    ' The cloned row is filled cell by cell because Clone copies the row's
                    ' structure and styles, not its values. The print grid's columns follow the
                    ' same order, so values at the same index line up.
                    Dim tRowEntry As DataGridViewRow = CType(tblBlock.Rows(i).Clone(), DataGridViewRow)
                    For k As Integer = 0 To tblBlock.Rows(i).Cells.Count - 1
                        tRowEntry.Cells(k).Value = tblBlock.Rows(i).Cells(k).Value
                    Next k
                    tblPrintBlock.Rows.Add(tRowEntry)
                End If
            End If
        Next i
        tblBlock.ClearSelection()
        dfPrintPages.Text = PrintTest(False).ToString
    End Sub

    ''' <summary>
    ''' Same copy-unless-present logic as dropping onto the print grid, run from the add button.
    ''' </summary>
    Private Sub AddBlock()
        Dim bFound As Boolean

        For i As Integer = 0 To tblBlock.Rows.Count - 1
            If tblBlock.Rows(i).Selected Then
                bFound = False
                For j As Integer = 0 To tblPrintBlock.Rows.Count - 1
                    If tblBlock.Rows(i).Cells(0).Value.ToString() = tblPrintBlock.Rows(j).Cells(0).Value.ToString() Then
                        bFound = True
                        Exit For
                    End If
                Next j
                If bFound = False Then
                    Dim tRowEntry As DataGridViewRow = CType(tblBlock.Rows(i).Clone(), DataGridViewRow)
                    For k As Integer = 0 To tblBlock.Rows(i).Cells.Count - 1
                        tRowEntry.Cells(k).Value = tblBlock.Rows(i).Cells(k).Value
                    Next k
                    tblPrintBlock.Rows.Add(tRowEntry)
                End If
            End If
        Next i
        tblBlock.ClearSelection()
        dfPrintPages.Text = PrintTest(False).ToString
    End Sub

    ''' <summary>
    ''' Removes every selected print row, then clears the selection and recomputes the page count.
    ''' </summary>
    Private Sub RemoveBlock()
        For Each oRow As DataGridViewRow In tblPrintBlock.SelectedRows()
            tblPrintBlock.Rows.RemoveAt(oRow.Index())
        Next
        tblPrintBlock.ClearSelection()
        dfPrintPages.Text = PrintTest(False).ToString
    End Sub

    Private Sub tblPrintBlock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tblPrintBlock.KeyDown
        ' Only the row of the first selected cell is removed, even when cells in several rows are
        ' selected.
        If e.KeyData = Keys.Delete AndAlso tblPrintBlock.SelectedCells.Count > 0 Then
            tblPrintBlock.Rows.RemoveAt(tblPrintBlock.SelectedCells(0).RowIndex)
            dfPrintPages.Text = PrintTest(False).ToString
        End If
    End Sub

#End Region

#Region "- Initialize testblock relevant controls "
    ''' <summary>
    ''' Type 5 blocks are listed under both choices, together with type 1 or type 4 as chosen by
    ''' rbTyp1. With bActual, only open-ended blocks (no block_to) are listed; otherwise every
    ''' version is listed, ordered by number and then start date. Reloading also rebuilds the print
    ''' grid empty, so blocks chosen earlier are dropped.
    ''' </summary>
    Private Sub PopulateBlock(ByVal bActual As Boolean)
        ' ********************************************************************************
        ' Populate testblock
        ' ********************************************************************************
        Dim sSql As String
        Dim sTestart As String

        If rbTyp1.Checked Then
            sTestart = "1"
        Else
            sTestart = "4"
        End If
        If bActual Then
            sSql = "SELECT blocknr, blockname, testart_def, block_from from tblBlock LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND LangID = " & sLanguageId & " ) WHERE (Testart = 5 OR Testart = " & sTestart & ") AND block_to IS NULL ORDER BY blocknr "
        Else
            sSql = "SELECT blocknr, blockname, testart_def, block_from from tblBlock LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND LangID = " & sLanguageId & " ) WHERE (Testart = 5 OR Testart = " & sTestart & ") ORDER BY blocknr, block_from "
        End If
        Using tDatabase As New Database(tConnection, "tblBlock")
            tDatabase.SqlDataSet(sSql)
            tblBlock.DataSource = tDatabase.GetDataSet().Tables("tblBlock")
            ' Column setup sits in a Try, so any column index that does not exist skips the rest
            ' of the formatting without stopping the load.
            Try
                tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
                tblBlock.Columns(0).HeaderText = oLanguage.CT("Nr.")
                tblBlock.Columns(1).HeaderText = oLanguage.CT("Name")
                tblBlock.Columns(2).HeaderText = oLanguage.CT("Testart")
                tblBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                tblBlock.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblBlock.Columns(3).Visible = False
                Dim oColumnStyle As New DataGridViewCellStyle()
                oColumnStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                tblBlock.Columns(0).DefaultCellStyle = oColumnStyle
            Catch
            End Try
        End Using

        PopulatePrintBlock()
    End Sub

    ''' <summary>
    ''' The print grid is unbound and gets the same four column names, in the same order, as the
    ''' block query, so rows copied by index fit. As in tblBlock, the block_from column is hidden.
    ''' </summary>
    Private Sub PopulatePrintBlock()
        tblPrintBlock.Rows.Clear()
        tblPrintBlock.Columns.Clear()
        Using oColumn As New DataGridViewTextBoxColumn()
            oColumn.Name = "blocknr"
            tblPrintBlock.Columns.Add(oColumn)
        End Using
        Using oColumn As New DataGridViewTextBoxColumn()
            oColumn.Name = "blockname"
            tblPrintBlock.Columns.Add(oColumn)
        End Using
        Using oColumn As New DataGridViewTextBoxColumn()
            oColumn.Name = "testart_def"
            tblPrintBlock.Columns.Add(oColumn)
        End Using
        Using oColumn As New DataGridViewTextBoxColumn()
            oColumn.Name = "block_from"
            tblPrintBlock.Columns.Add(oColumn)
        End Using
        Try
            tblPrintBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
            tblPrintBlock.Columns(0).HeaderText = oLanguage.CT("Nr.")
            tblPrintBlock.Columns(1).HeaderText = oLanguage.CT("Name")
            tblPrintBlock.Columns(2).HeaderText = oLanguage.CT("Testart")
            tblPrintBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblPrintBlock.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            tblPrintBlock.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblPrintBlock.Columns(3).Visible = False
            Dim oColumnStyle As New DataGridViewCellStyle()
            oColumnStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            tblPrintBlock.Columns(0).DefaultCellStyle = oColumnStyle
        Catch
        End Try
    End Sub
#End Region

    Private Sub pbBlockAdd_Click(ByVal tSender As System.Object, ByVal e As System.EventArgs) Handles pbBlockAdd.Click
        AddBlock()
    End Sub

    Private Sub pbBlockRemove_Click(ByVal tSender As System.Object, ByVal e As System.EventArgs) Handles pbBlockRemove.Click
        RemoveBlock()
    End Sub

    Private Sub pbPrintBlockDelete_Click(ByVal tSender As System.Object, ByVal e As System.EventArgs) Handles pbPrintBlockDelete.Click
        ' The page count is set straight to zero rather than through PrintTest.
        tblPrintBlock.Rows.Clear()
        dfPrintPages.Text = "0"
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when rbTyp1 is unchecked, so switching the type either way reloads
    ''' the open-ended blocks for the new type and empties the print grid. The data source is
    ''' cleared first so the grid rebinds to the new table.
    ''' </summary>
    Private Sub rbTyp1_CheckedChanged(ByVal tSender As System.Object, ByVal e As System.EventArgs) Handles rbTyp1.CheckedChanged
        tblBlock.DataSource = Nothing
        PopulateBlock(True)
    End Sub
End Class
