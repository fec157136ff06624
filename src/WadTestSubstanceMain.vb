''' <summary>
''' Lists test substances in a grid, in one of three modes fixed at construction: substances with
''' their block assignments, patient-block substances, or block contents with positions. Callers
''' drive it through Search, ChangeSubstanceList and the BlockSubstance methods. These store the
''' search text or filter, then call one Populate routine that builds a SQL query, runs it into
''' dbBlock, fills blank concentration labels from dicConcentration and binds the result to tblBlock
''' with translated headers. The row colour and language id are read from the options dictionary in
''' Load and Search. A double-click raises SelectedSubstance or exports dbBlock to HTML, and Print
''' sends the grid to DocumentPrinting with column specs for the active mode.
''' </summary>
Public Class WadTestSubstanceMain

#Region " Members "

    Private oLanguage As New Language
    Private tConnection As DB_Connection = Nothing
  ''' <summary>
  ''' Spliced straight into every vehicle join as tblVehicleCat.LangID; Load and Search overwrite it
  ''' from the "language" option, or reset it to this same default.
  ''' </summary>
  Private sLanguageId As String = "2001"
    Private oAlternatingRowsColor As Color
    ''' <summary>
    ''' Caller settings looked up by key: Style, AlternatingRowsColor, language, Ende, Home,
    ''' TabReturn, PreviewPages and PrintSimplePageNumber. It starts as an empty dictionary, so the
    ''' ContainsKey checks still work when the constructor receives Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Current-only flag and search text from the last call, kept so that Search and
    ''' ChangeSubstanceList can each change one of them and re-run the query with the other
    ''' unchanged.
    ''' </summary>
    Private bActualStore As Boolean = True
    Private sSearchStore As String = ""
    Private bPatientBlock As Boolean = False
    Private bSearch As Boolean = False
    Private bBlockSubstance As Boolean = False
  ''' <summary>
  ''' Holds the most recent query result; the double-click HTML export reads it, and the Disposed
  ''' handler releases it.
  ''' </summary>
  Private dbBlock As Database
  ''' <summary>
  ''' Maps a concentration value to its display label; rows whose concentration2 cell is blank get
  ''' this label, or "-" when the value has no entry.
  ''' </summary>
  Private dicConcentration As New Dictionary(Of String, String)
  ''' <summary>
  ''' True until the first population. While it is set and bSearch is on, PopulateBlock and
  ''' PopulatePatientBlock replace the search text with a fixed literal instead of the caller's
  ''' input.
  ''' </summary>
  Private bFirst As Boolean = True
  ''' <summary>
  ''' Style value kept as an integer so Print can pass it to DocumentPrinting.
  ''' </summary>
  Private nStyle As Integer = 0

#End Region

#Region " Events "

  ''' <summary>
  ''' Raised on a double-click in search mode, carrying the clicked row's name, concentration,
  ''' vehicle and ids.
  ''' </summary>
  Public Event SelectedSubstance(ByVal sender As Object, ByVal e As SubstanceEventArgs)
  ''' <summary>
  ''' Raised with an empty text when a current block list loads, and with the requested block id
  ''' when a historic block loads.
  ''' </summary>
  Public Event SelectedBlockid(ByVal sender As Object, ByVal e As TextEventArgs)
#End Region

#Region " Constructor Destructor "

  Public Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, _
                 ByVal oOptions As Dictionary(Of String, Object), _
                 Optional ByVal bPatientBlock As Boolean = False, _
                 Optional ByVal bSearch As Boolean = True, _
                 Optional ByVal bBlockSubstance As Boolean = False)

    ' This call is required by the designer.
    InitializeComponent()

        ' With no options, the style is left at its default and the empty field dictionary is
        ' kept.
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            Me.oOptions = oOptions
        End If

    oLanguage.ZoomFactor = nZoomFactor
    oLanguage.FormChangeLanguage(Me, "")

    Me.tConnection = tConnection
    Me.bPatientBlock = bPatientBlock
    Me.bSearch = bSearch
    Me.bBlockSubstance = bBlockSubstance
    ' The label lookup is loaded once per control from this assembly and reused by every Populate
    ' call.
    dicConcentration = WadFunctions.GetConcentrationFullList([GetType].Assembly)

  End Sub

#End Region

#Region " Functions "

  ''' <summary>
  ''' Switches between current-only and all assignments, keeping the stored search text. In
  ''' block-substance mode the flag is ignored and the full unfiltered block list is reloaded.
  ''' </summary>
  Public Sub ChangeSubstanceList(ByVal bActual As Boolean)
    bActualStore = bActual
    If bPatientBlock Then
      PopulatePatientBlock(sSearchStore)
    ElseIf bBlockSubstance Then
      PopulateBlockSubstance(True, True, "")
    Else
      PopulateBlock(bActual, sSearchStore)
        End If
        ' Any explicit reload ends the first-call state, so later searches use the caller's text.
        bFirst = False
    End Sub

    ''' <summary>
    ''' Re-reads colour and language from the options on every call, then stores the text and
    ''' reloads whichever list the mode selects.
    ''' </summary>
    Public Sub Search(ByVal sSearch As String)
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            oAlternatingRowsColor = Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
        Else
            ' Pale yellow used when no AlternatingRowsColor option is given; the option value is
            ' read as a packed ARGB integer.
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions("language").ToString()
        Else
            sLanguageId = "2001"
        End If


        ' A "*" search on the first call clears bFirst before populating, so the wildcard reaches
        ' the query instead of being replaced by the fixed first-call literal.
        If bFirst AndAlso sSearch = "*" Then
            bFirst = False
        End If
        sSearchStore = sSearch
    If bPatientBlock Then
      PopulatePatientBlock(sSearchStore)
    ElseIf bBlockSubstance Then
      PopulateBlockSubstance(True, True, "")
    Else
      PopulateBlock(bActualStore, sSearchStore)
    End If
    bFirst = False
  End Sub

  ''' <summary>
  ''' Only block-substance mode loads data on Load; the other modes stay empty until Search or
  ''' ChangeSubstanceList is called.
  ''' </summary>
  Private Sub WadTestSubstanceMain_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            oAlternatingRowsColor = Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions("language").ToString()
        Else
            sLanguageId = "2001"
        End If

    If bBlockSubstance Then
      PopulateBlockSubstance(True, True, "")
      bFirst = False
    End If
  End Sub

  ''' <summary>
  ''' Shows substances joined to their test substances, vehicles, manufacturers and blocks, one
  ''' distinct row per combination. When bActual is set, it shows only rows that sit in a block
  ''' whose block_to is null.
  ''' </summary>
  Private Sub PopulateBlock(ByVal bActual As Boolean, ByVal sSearch As String)
    Dim eData As New TextEventArgs
    Dim sSql As String

    eData.sText = ""
    ' Tells listeners that no particular block is selected for this list.
    RaiseEvent SelectedBlockid(Me, eData)

    If bSearch And bFirst Then
      sSearch = "GroneLeineWeende"
    Else
      ' Doubles single quotes so the term cannot end the SQL string literal, and maps * to the SQL
      ' wildcard. For example, " *aspirin " becomes "%aspirin", which is then wrapped as LIKE
      ' '%%aspirin%'.
      sSearch = sSearch.Trim().Replace("'", "''").Replace("*", "%")
    End If

    dbBlock = New Database(tConnection, "tblBlock")

    sSql = "SELECT DISTINCT substancename, tblTestsubst.orderid AS concentration2, concentration, vehicle_short, manu_name_short, blocknr, tblBlocksubst.[position], tblTestsubst.vehicleid, tblSubstance.substanceid "
    sSql &= "FROM (((((tblSubstance LEFT JOIN tblTestsubst ON (tblSubstance.substanceid = tblTestsubst.substanceid)) "
    sSql &= "LEFT JOIN tblVehicleCat ON (tblTestsubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " & sLanguageId & ")) "
    sSql &= "LEFT JOIN tblManufacture ON (tblTestsubst.manufactureid = tblManufacture.manufactureid)) "
    sSql &= "LEFT JOIN tblBlocksubst ON (tblTestsubst.testsubstid = tblBlocksubst.testsubstid)) "
    sSql &= "LEFT JOIN tblBlock ON (tblBlocksubst.blockid = tblBlock.blockid)) "
    sSql &= "WHERE substancename IS NOT NULL "

    ' Both branches add the same filters; they differ only in how the non-null test on blocknr is
    ' written for MySQL and for other databases.
    Select Case tConnection.nDatabaseTypeIndex
      Case DB_Connection.eDatabaseType.MySql5, DB_Connection.eDatabaseType.MySql4
        If bActual Then
          sSql &= "AND blocknr IS NOT NULL AND tblBlock.block_to IS NULL "
          If Not String.IsNullOrEmpty(sSearch) Then
            sSql &= "AND substancename LIKE '%" & sSearch & "%' "
          End If
        Else
          If Not String.IsNullOrEmpty(sSearch) Then
            sSql &= "AND substancename LIKE '%" & sSearch & "%' "
          End If
        End If
      Case Else
        If bActual Then
          sSql &= "AND tblBlock.block_to IS NULL AND NOT blocknr IS NULL "
          If Not String.IsNullOrEmpty(sSearch) Then
            sSql &= "AND substancename LIKE '%" & sSearch & "%' "
          End If
        Else
          If Not String.IsNullOrEmpty(sSearch) Then
            sSql &= "AND substancename LIKE '%" & sSearch & "%' "
          End If
        End If
    End Select

    sSql &= " ORDER BY substancename, concentration, blocknr "

    dbBlock.SqlDataSet(sSql)

    ' Reads take (column, row) while writes take (row, column). Column 1 is the orderid aliased
    ' concentration2. When it is blank, the concentration in column 2 is looked up, and its label
    ' or "-" is written back into column 1 before binding.
    For i As Integer = 0 To dbBlock.DataRowCount() - 1
      If String.IsNullOrWhiteSpace(dbBlock.GetDataRowItem(1, i)) Then
        Dim sKey As String = dbBlock.GetDataRowItem(2, i)
        If dicConcentration.ContainsKey(sKey) Then
          dbBlock.SetDataRowItem(i, 1, dicConcentration(sKey))
        Else
          dbBlock.SetDataRowItem(i, 1, "-")
        End If
      End If
    Next

    tblBlock.DataSource = dbBlock.GetDataSet().Tables("tblBlock")
    ' Column indexes follow the SELECT order. If the result has fewer columns, the exception ends
    ' this block silently, and the remaining headers keep their raw field names.
    Try
      tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
      tblBlock.Columns(0).HeaderText = oLanguage.CT("Substanzname")
      tblBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
      tblBlock.Columns(1).HeaderText = oLanguage.CT("Konzentration")
      tblBlock.Columns(1).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(2).HeaderText = ""
      ' The raw concentration value, the manufacturer and the two ids stay in the bound table for
      ' the double-click handler but are hidden.
      tblBlock.Columns(2).Visible = False
      tblBlock.Columns(3).HeaderText = oLanguage.CT("Vehikel")
      tblBlock.Columns(3).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(4).HeaderText = oLanguage.CT("Hersteller")
      tblBlock.Columns(4).Visible = False
      tblBlock.Columns(5).HeaderText = oLanguage.CT("Block-Nr.")
      tblBlock.Columns(5).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(6).HeaderText = oLanguage.CT("Pos")
      tblBlock.Columns(6).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(7).Visible = False
      tblBlock.Columns(8).Visible = False
    Catch
    End Try

    Try
      Dim dgvsStyleRight As New DataGridViewCellStyle
      dgvsStyleRight.Alignment = DataGridViewContentAlignment.MiddleRight
      tblBlock.Columns(1).CellTemplate.Style = dgvsStyleRight
      tblBlock.Columns(5).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(6).DefaultCellStyle = dgvsStyleRight
      tblBlock.ClearSelection()
    Catch
    End Try

    tblBlock.Refresh()
    ' Lets the grid repaint before control returns to the caller.
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Lists the substances of currently valid blocks (block_to null), ordered by block number and
  ''' position. The two flags choose a block-number range, and sBlock can narrow the list to one
  ''' block number.
  ''' </summary>
  Private Sub PopulateBlockSubstance(ByVal bDkg As Boolean, ByVal bClinic As Boolean, ByVal sBlock As String)
    Dim eData As New TextEventArgs
    Dim sSql As String

    eData.sText = ""
    RaiseEvent SelectedBlockid(Me, eData)

    dbBlock = New Database(tConnection, "tblBlock")
    sSql = "SELECT DISTINCT blocknr, blockname, tblBlocksubst.[position], substancename, tblTestsubst.orderid AS concentration2, concentration, vehicle_def, manu_name_short, tblTestsubst.vehicleid, tblSubstance.substanceid,  block_from "
    sSql &= "FROM (((((tblSubstance LEFT JOIN tblTestsubst ON (tblSubstance.substanceid = tblTestsubst.substanceid)) "
    sSql &= "LEFT JOIN tblVehicleCat ON (tblTestsubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " & sLanguageId & ")) "
    sSql &= "LEFT JOIN tblManufacture ON (tblTestsubst.manufactureid = tblManufacture.manufactureid)) "
    sSql &= "LEFT JOIN tblBlocksubst ON (tblTestsubst.testsubstid = tblBlocksubst.testsubstid)) "
    sSql &= "LEFT JOIN tblBlock ON (tblBlocksubst.blockid = tblBlock.blockid)) "
    sSql &= "WHERE substancename IS NOT NULL AND tblBlock.block_to IS NULL AND blocknr IS NOT NULL  "
    ' Both flags set adds no range filter. Dkg alone keeps blocknr below 400, and clinic alone
    ' keeps 400 and above; for example, BlockSubstanceClinic gives "blocknr >= 400".
    If Not (bDkg And bClinic) Then
      If bDkg Then
        sSql = sSql + "AND blocknr < 400 "
      Else
        sSql = sSql + "AND blocknr >= 400 "
      End If
    End If
    If Not String.IsNullOrEmpty(sBlock) Then
      Dim nBlock As Long
      ' The number is parsed rather than spliced in as text. "12" adds "blocknr = 12", while a
      ' non-numeric entry such as "abc" adds "1 = 0", which returns an empty grid.
      If Long.TryParse(sBlock.Trim(), nBlock) Then
        sSql = sSql + " AND blocknr = " & nBlock.ToString() & " "
      Else
        sSql = sSql + " AND 1 = 0 "
      End If
    End If
    sSql = sSql + " ORDER BY blocknr, tblBlocksubst.[position] "

    dbBlock.SqlDataSet(sSql)

    ' In this layout concentration2 is column 4 and the raw concentration is column 5, so the
    ' label fill uses those indexes.
    For i As Integer = 0 To dbBlock.DataRowCount() - 1
      If String.IsNullOrWhiteSpace(dbBlock.GetDataRowItem(4, i).ToString()) Then
        Dim sKey As String = dbBlock.GetDataRowItem(5, i)
        If dicConcentration.ContainsKey(sKey) Then
          dbBlock.SetDataRowItem(i, 4, dicConcentration(sKey))
        Else
          dbBlock.SetDataRowItem(i, 4, "-")
        End If
      End If
    Next

    ' Eleven columns in SELECT order. The raw concentration and the two ids in columns 5, 8 and 9
    ' are hidden, and column 10 shows block_from.
    tblBlock.DataSource = dbBlock.GetDataSet().Tables("tblBlock")
    Try
      tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
      tblBlock.Columns(0).HeaderText = oLanguage.CT("Nr.")
      tblBlock.Columns(0).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(1).HeaderText = oLanguage.CT("Name")
      tblBlock.Columns(1).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(2).HeaderText = oLanguage.CT("Pos")
      tblBlock.Columns(2).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(3).HeaderText = oLanguage.CT("Substanzname")
      tblBlock.Columns(3).AutoSizeMode() = DataGridViewAutoSizeColumnMode.Fill
      tblBlock.Columns(4).HeaderText = oLanguage.CT("Konzentration")
      tblBlock.Columns(4).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(5).HeaderText = ""
      tblBlock.Columns(5).Visible = False
      tblBlock.Columns(6).HeaderText = oLanguage.CT("Vehikel")
      tblBlock.Columns(6).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(7).HeaderText = oLanguage.CT("Hersteller")
      tblBlock.Columns(7).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(7).HeaderText = ""
      tblBlock.Columns(8).Visible = False
      tblBlock.Columns(8).AutoSizeMode() = DataGridViewAutoSizeColumnMode.None
      tblBlock.Columns(8).HeaderText = ""
      tblBlock.Columns(9).Visible = False
      tblBlock.Columns(9).AutoSizeMode() = DataGridViewAutoSizeColumnMode.None
      tblBlock.Columns(10).HeaderText = oLanguage.CT("Gültig von")
      tblBlock.Columns(10).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
    Catch
    End Try

    Try
      Dim dgvsStyleRight As New DataGridViewCellStyle
      dgvsStyleRight.Alignment = DataGridViewContentAlignment.MiddleRight
      tblBlock.Columns(0).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(1).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(2).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(4).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(4).CellTemplate.Style = dgvsStyleRight
      tblBlock.Columns(7).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(8).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(9).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(10).DefaultCellStyle = dgvsStyleRight
      tblBlock.ClearSelection()
    Catch
    End Try

    tblBlock.Refresh()
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Recomputes the displayed-cells width for newly scrolled-in rows. Column 6 is skipped in
  ''' patient mode because that result has only five columns.
  ''' </summary>
  Private Sub tblBlock_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles tblBlock.Scroll
    tblBlock.AutoResizeColumn(1, DataGridViewAutoSizeColumnMode.DisplayedCells)
    tblBlock.AutoResizeColumn(4, DataGridViewAutoSizeColumnMode.DisplayedCells)
    If Not bPatientBlock Then tblBlock.AutoResizeColumn(6, DataGridViewAutoSizeColumnMode.DisplayedCells)
  End Sub

  ''' <summary>
  ''' Shows every substance of one block chosen by block id, with no validity filter, so expired
  ''' blocks appear too. block_to is added as column 11.
  ''' </summary>
  Private Sub PopulateBlockSubstance(ByVal sBlockId As String)
    Dim eData As New TextEventArgs
    Dim sSql As String

    eData.sText = sBlockId
    RaiseEvent SelectedBlockid(Me, eData)

    dbBlock = New Database(tConnection, "tblBlock")
    sSql = "SELECT DISTINCT blocknr, blockname, tblBlocksubst.[position], substancename, tblTestsubst.orderid AS concentration2, concentration, vehicle_def, manu_name_short, tblTestsubst.vehicleid, tblSubstance.substanceid, block_from, block_to "
    sSql &= "FROM (((((tblSubstance LEFT JOIN tblTestsubst ON (tblSubstance.substanceid = tblTestsubst.substanceid)) "
    sSql &= "LEFT JOIN tblVehicleCat ON (tblTestsubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " & sLanguageId & ")) "
    sSql &= "LEFT JOIN tblManufacture ON (tblTestsubst.manufactureid = tblManufacture.manufactureid)) "
    sSql &= "LEFT JOIN tblBlocksubst ON (tblTestsubst.testsubstid = tblBlocksubst.testsubstid)) "
    sSql &= "LEFT JOIN tblBlock ON (tblBlocksubst.blockid = tblBlock.blockid)) "
    Dim nBlockId As Long
    ' A non-numeric id gives "WHERE 1 = 0" and an empty grid rather than a malformed query.
    If Long.TryParse(sBlockId, nBlockId) Then
      sSql &= "WHERE tblBlock.blockid = " & nBlockId.ToString() & " "
    Else
      sSql &= "WHERE 1 = 0 "
    End If
    sSql = sSql + " ORDER BY blocknr, tblBlocksubst.[position] "

    dbBlock.SqlDataSet(sSql)

    tblBlock.DataSource = dbBlock.GetDataSet().Tables("tblBlock")
    Try
      ' The fixed width is overridden by the Fill mode set at the end of this block.
      tblBlock.Columns(3).Width = 80
      tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
      tblBlock.Columns(0).HeaderText = oLanguage.CT("Nr.")
      tblBlock.Columns(0).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(1).HeaderText = oLanguage.CT("Name")
      tblBlock.Columns(1).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(2).HeaderText = oLanguage.CT("Pos")
      tblBlock.Columns(2).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(3).HeaderText = oLanguage.CT("Substanzname")
      tblBlock.Columns(3).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(4).HeaderText = oLanguage.CT("Konzentration")
      tblBlock.Columns(4).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(5).HeaderText = ""
      tblBlock.Columns(5).Visible = False
      tblBlock.Columns(6).HeaderText = oLanguage.CT("Vehikel")
      tblBlock.Columns(6).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(7).HeaderText = oLanguage.CT("Hersteller")
      tblBlock.Columns(7).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(7).HeaderText = ""
      tblBlock.Columns(8).Visible = False
      tblBlock.Columns(8).AutoSizeMode() = DataGridViewAutoSizeColumnMode.None
      tblBlock.Columns(8).HeaderText = ""
      tblBlock.Columns(9).Visible = False
      tblBlock.Columns(9).AutoSizeMode() = DataGridViewAutoSizeColumnMode.None
      tblBlock.Columns(10).HeaderText = oLanguage.CT("Gültig von")
      tblBlock.Columns(10).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(11).HeaderText = oLanguage.CT("Gültig bis")
      tblBlock.Columns(11).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(3).AutoSizeMode() = DataGridViewAutoSizeColumnMode.Fill
    Catch
    End Try

    Try
      Dim dgvsStyleRight As New DataGridViewCellStyle
      dgvsStyleRight.Alignment = DataGridViewContentAlignment.MiddleRight
      tblBlock.Columns(0).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(1).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(2).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(4).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(4).CellTemplate.Style = dgvsStyleRight
      tblBlock.Columns(6).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(7).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(8).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(9).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(10).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(11).DefaultCellStyle = dgvsStyleRight
      tblBlock.ClearSelection()
      ' Here the blank concentrations are filled in the bound grid rows rather than in dbBlock, so
      ' the HTML export of this view keeps the blank values.
      For Each oRow As DataGridViewRow In tblBlock.Rows
        If String.IsNullOrWhiteSpace(oRow.Cells(4).Value.ToString) Then
          If dicConcentration.ContainsKey(oRow.Cells(5).Value.ToString) Then
            oRow.Cells(4).Value = dicConcentration(oRow.Cells(5).Value.ToString())
          Else
            oRow.Cells(4).Value = "-"
          End If
        End If
      Next
    Catch
    End Try
    tblBlock.Refresh()
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Lists distinct patient-block substance names with concentration and vehicle. It raises no
  ''' block event and leaves out the Refresh and DoEvents that the other loaders run.
  ''' </summary>
  Private Sub PopulatePatientBlock(ByVal sSearch As String)
    Dim sSql As String

    If bSearch And bFirst Then
      sSearch = "GroneLeineWeende"
    Else
      sSearch = sSearch.Trim().Replace("'", "''").Replace("*", "%")
    End If

    dbBlock = New Database(tConnection, "tblBlock")

    ' concentration2 is selected as an empty literal, so the loop below writes a label or "-" into
    ' column 1 of every row.
    sSql = "SELECT DISTINCT esubst_name, '' AS concentration2, concentration, vehicle_short, tblPatblocksubst.vehicleid FROM tblPatblocksubst "
    sSql &= "LEFT JOIN tblVehicleCat ON (tblPatblocksubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangID = " & sLanguageId & ") "
    sSql &= "WHERE esubst_name IS NOT NULL "

    If Not String.IsNullOrEmpty(sSearch) Then
      sSql &= "AND esubst_name LIKE '%" & sSearch & "%' "
    End If

    sSql &= "ORDER BY esubst_name "

    dbBlock.SqlDataSet(sSql)

    For i As Integer = 0 To dbBlock.DataRowCount() - 1
      Dim sKey As String
      sKey = dbBlock.GetDataRowItem(2, i)
      If dicConcentration.ContainsKey(sKey) Then
        dbBlock.SetDataRowItem(i, 1, dicConcentration(sKey))
      Else
        dbBlock.SetDataRowItem(i, 1, "-")
      End If
    Next

    dbBlock.GetDataSet()
    tblBlock.DataSource = dbBlock.GetDataSet().Tables("tblBlock")
    Try
      tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
      tblBlock.Columns(0).HeaderText = oLanguage.CT("Substanzname")
      tblBlock.Columns(0).AutoSizeMode() = DataGridViewAutoSizeColumnMode.Fill
      tblBlock.Columns(1).HeaderText = oLanguage.CT("Konzentration")
      tblBlock.Columns(1).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(2).HeaderText = ""
      tblBlock.Columns(2).Visible = False
      tblBlock.Columns(3).HeaderText = oLanguage.CT("Vehikel")
      tblBlock.Columns(3).AutoSizeMode() = DataGridViewAutoSizeColumnMode.DisplayedCells
      tblBlock.Columns(4).Visible = False
    Catch
    End Try

    Try
      Dim dgvsStyleRight As New DataGridViewCellStyle
      dgvsStyleRight.Alignment = DataGridViewContentAlignment.MiddleRight
      tblBlock.Columns(1).DefaultCellStyle = dgvsStyleRight
      tblBlock.Columns(1).CellTemplate.Style = dgvsStyleRight
      tblBlock.ClearSelection()
    Catch
    End Try
  End Sub

#End Region

#Region " Overrides "

  ''' <summary>
  ''' Runs before the focused child sees the key. Returning True marks the key as handled, so End
  ''' and Home are swallowed when their option is true. A missing option key throws inside the Try
  ''' and falls back to default handling.
  ''' </summary>
  Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
    Select Case keyData
      Case Keys.End
        Try
          If Not CBool(oOptions("Ende")) Then
            Return MyBase.ProcessCmdKey(msg, keyData)
          End If
        Catch
          Return MyBase.ProcessCmdKey(msg, keyData)
        End Try
        Return True
      Case Keys.Home
        Try
          If Not CBool(oOptions("Home")) Then
            Return MyBase.ProcessCmdKey(msg, keyData)
          End If
        Catch
          Return MyBase.ProcessCmdKey(msg, keyData)
        End Try
        Return True
      Case Keys.Return
        Try
          If CBool(oOptions("TabReturn")) Then
            ' With TabReturn on, Enter is turned into a Tab press, moving focus to the next
            ' control.
            SendKeys.Send("{TAB}")
          Else
            Return MyBase.ProcessCmdKey(msg, keyData)
          End If
        Catch
          Return MyBase.ProcessCmdKey(msg, keyData)
        End Try
        Return True
      Case Else
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Select
  End Function

#End Region

#Region " Print "

  ''' <summary>
  ''' Sends the grid to print or preview. Above 2700 rows the user must confirm first, and declining
  ''' returns without printing.
  ''' </summary>
  Public Sub Print()

        If tblBlock.RowCount > 2700 Then
            Dim nResult As Integer
            nResult = MessageBox.Show(oLanguage.CT("Die Generierung einer größeren Seitenanzahl dauert einige Zeit. Wollen Sie die Seitengenerierung starten?"), _
                          oLanguage.CT("Druckvorschau"), MessageBoxButtons.YesNo, _
                          MessageBoxIcon.Information)
            If nResult <> vbYes Then
                Exit Sub
            End If
        End If

        Using tPrint As New DocumentPrinting(nStyle)

            If bPatientBlock Then
                tPrint.tDocument.sColumnAlignments = "l,r,l,r"
                tPrint.tDocument.sColumnWidths = "60,12,0,18,5"
                tPrint.DocumentName = oLanguage.CT("Testsubstanzen")
            ElseIf bBlockSubstance Then
                ' Historic view shows nine non-hidden columns (0–4, 6, 7, 10, 11) and the current
                ' view eight, so a count above 8 with all of them on screen selects the
                ' twelve-column spec that includes "Gültig bis".
                If tblBlock.DisplayedColumnCount(True) > 8 Then
                    tPrint.tDocument.sColumnAlignments = "r,l,r,l,r,l,r,l,r,r,l,l"
                    tPrint.tDocument.sColumnWidths = "10,35,7,40,12,0,18,10,0,0,15,15"
                    tPrint.tDocument.sColumnVisibles = "v,v,v,v,v,h,v,v,h,h,v,v"
                    tPrint.DocumentName = oLanguage.CT("Testreihen mit Testsubstanzen")
                Else
                    tPrint.tDocument.sColumnAlignments = "r,l,r,l,r,l,r,l,r,r,l"
                    tPrint.tDocument.sColumnWidths = "10,35,7,40,12,0,18,10,0,0,15"
                    tPrint.tDocument.sColumnVisibles = "v,v,v,v,v,h,v,v,h,h,v"
                    tPrint.DocumentName = oLanguage.CT("Testreihen mit Testsubstanzen")
                End If
            Else
                tPrint.tDocument.sColumnAlignments = "l,r,l,r,l,r,r"
                tPrint.tDocument.sColumnWidths = "40,12,0,18,10,10,5"
                tPrint.DocumentName = oLanguage.CT("Testsubstanzen")
            End If
            ' Preview is on unless the PreviewPages option is present and false.
            If oOptions.ContainsKey("PreviewPages") Then
                tPrint.Preview = CBool(oOptions("PreviewPages"))
            Else
                tPrint.Preview = True
            End If
            If oOptions.ContainsKey("PrintSimplePageNumber") Then
                ' Replaces the normal page numbering with the simple form; with the option absent
                ' or false, the printer keeps its own setting.
                If CBool(oOptions("PrintSimplePageNumber")) Then
                    tPrint.PrintPageNumber = False
                    tPrint.PrintSimplePageNumber = True
                End If
            End If
            tPrint.PreviewWindowState = FormWindowState.Maximized
            tPrint.BaseFont = New Font(Font.FontFamily, 8.25F)
            tPrint.PrintBorder = False
            tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataGridView
            tPrint.tDocument.oData = tblBlock
            tPrint.tDocument.bHeader = True
            tPrint.tDocument.bBorder = True
            tPrint.tDocument.oFont = New Font("Arial", 8, FontStyle.Regular)
            tPrint.tDocument.nMargin = 3
            tPrint.AddDocument(tPrint.tDocument)
            tPrint.Print()
        End Using
  End Sub

#End Region

#Region " Events "

  ''' <summary>
  ''' Column indexes match the PopulateBlock and PopulatePatientBlock layouts. Any failure, such as
  ''' a header double-click with RowIndex -1 or a Nothing cell, is swallowed and no event is raised.
  ''' </summary>
  Private Sub tblBlock_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.CellDoubleClick
    If bSearch Then
      Dim eData As New SubstanceEventArgs
      Try
        eData.sSubstance = tblBlock(0, e.RowIndex).Value.ToString
        eData.sConcentrationId = tblBlock(2, e.RowIndex).Value.ToString
        eData.sConcentration = tblBlock(1, e.RowIndex).Value.ToString
        eData.sVehicle = tblBlock(3, e.RowIndex).Value.ToString
        If bPatientBlock Then
          eData.sVehicleId = tblBlock(4, e.RowIndex).Value.ToString
          eData.sSubstanceId = ""
        Else
          eData.sVehicleId = tblBlock(7, e.RowIndex).Value.ToString
          eData.sSubstanceId = tblBlock(8, e.RowIndex).Value.ToString
        End If
        RaiseEvent SelectedSubstance(Me, eData)
      Catch

      End Try
    Else
      Dim sPath As String
      Try
        ' Outside search mode, the current dbBlock contents are written to an HTML file in the
        ' error-log folder, or in the base directory when that path is empty, and then opened.
        If Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
          sPath = tConnection.sErrorLogPath
        Else
          sPath = Directorys.GetBaseDirectory()
        End If
        If Not dbBlock.WriteHTMLData(IO.Path.Combine(sPath, "CyneDex.html"), True) Then Throw New IO.IOException(dbBlock.GetLastError())
        Dim i As Integer
        Dim sFilePath As String
        ' Pumps the message loop 101 times before the file is checked and opened.
        For i = 0 To 100
          Application.DoEvents()
        Next
        sFilePath = IO.Path.Combine(sPath, "CyneDex.html")
        ' An empty result is taken to mean no program is registered for the file type; the user is
        ' told, and the file is not opened.
        If String.IsNullOrEmpty(Functions.CreateOpenString(sFilePath, -1)) Then
          MessageBox.Show(oLanguage.CT("Kein Anzeigeprogramm für") & " " & Files.GetFileExtension(sFilePath) & _
                          oLanguage.CT("-Dateien installiert!"), Application.ProductName, _
                          MessageBoxButtons.OK, MessageBoxIcon.Information)
          Exit Sub
        End If
        Using tProcess As New Process
          tProcess.StartInfo.UseShellExecute = True
          tProcess.StartInfo.FileName = sFilePath
          tProcess.Start()
        End Using
      Catch ex As Exception
        MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Handling the event suppresses the grid's default error dialog for values it cannot display.
  ''' </summary>
  Private Sub tblBlock_DataError(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblBlock.DataError
    Return
  End Sub

  ''' <summary>
  ''' Current blocks in both number ranges; an empty sBlock lists all of them.
  ''' </summary>
  Public Sub BlockSubstanceAll(ByVal sBlock As String)
    PopulateBlockSubstance(True, True, sBlock)
  End Sub

  Public Sub BlockSubstanceClinic(ByVal sBlock As String)
    PopulateBlockSubstance(False, True, sBlock)
  End Sub

  Public Sub BlockSubstanceDkg(ByVal sBlock As String)
    PopulateBlockSubstance(True, False, sBlock)
  End Sub

  ''' <summary>
  ''' Shows one block by id, whether or not it is still valid.
  ''' </summary>
  Public Sub BlockSubstanceHistoric(ByVal sBlockId As String)
    PopulateBlockSubstance(sBlockId)
  End Sub

  ''' <summary>
  ''' Lets a caller end the first-call state, so the next Search uses its text even on the first
  ''' call.
  ''' </summary>
  Public Sub HasSearch()
    bFirst = False
  End Sub

  ''' <summary>
  ''' Cell tooltips are shown only while the grid has focus.
  ''' </summary>
  Private Sub tblBlock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.GotFocus
    tblBlock.ShowCellToolTips = True
  End Sub

  Private Sub tblBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.LostFocus
    tblBlock.ShowCellToolTips = False
  End Sub

  Private Sub WadTestSubstanceMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
    If dbBlock IsNot Nothing Then dbBlock.Dispose()
    If oLanguage IsNot Nothing Then oLanguage.Dispose()
  End Sub

#End Region

End Class
