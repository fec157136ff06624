' Provides a user control for editing a test block held in the grid tblBlock. The constructor
' applies the caller's options, zoom factor and date visibility, and stores the connection, case
' and file name. Load reads further options, falling back to defaults, then fills the lookup data
' and the block. The button handlers mostly pass on to row, block, save and print routines and
' raise Save or Cancel. The substance search opens a modal dialog and writes the result into
' columns 1 to 5 of the selected row while bLoadData is True.
Imports enums
Imports System.Threading


Partial Public Class WadTestblockMain
    Inherits System.Windows.Forms.UserControl

    Private WithEvents frmWadInfo As WadInfo

#Region "Constructor"
    ''' <summary>
    ''' When oOptions is Nothing, the field keeps its empty dictionary, so the ContainsKey checks in
    ''' Load still run and fall back to their defaults.
    ''' </summary>
    Sub New(nZoomFactor As Single, bNoDate As Boolean, _
            tConnection As DB_Connection, _
            oOptions As Dictionary(Of String, Object), _
            sCase As String, _
            sFileName As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        lbDisable.Visible = False

        ' bNoDate disables and hides both the date picker and its label.
        If bNoDate Then
            dtpDate.Enabled = False
            dtpDate.Visible = False
            lbDate.Enabled = False
            lbDate.Visible = False
        End If

        If Not (oOptions Is Nothing) Then
            If oOptions.ContainsKey("ChooseSubstance") Then
                ' Only a value that converts to False hides the substance button; a missing key
                ' leaves it shown.
                If Not CBool(oOptions("ChooseSubstance")) Then
                    pbTestSubstances.Enabled = False
                    pbTestSubstances.Visible = False
                End If
            End If
            ' Style goes to oLanguage as the raw object and to nStyle as an integer;
            ' Convert.ToInt32 throws if the value is not numeric.
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions("Style")
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            Me.oOptions = oOptions
        End If

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ' Alle MessageBox-Meldungen mit der aktuellen Systemsprache
        oLanguage.ZoomFactor = nZoomFactor
        ' Style and ZoomFactor are already assigned to oLanguage when this call runs.
        oLanguage.FormChangeLanguage(Me, "")
        Me.tConnection = tConnection
        Me.sCase = sCase
        Me.sFilename = sFileName
        ' Logging is built from the same connection this control uses.
        oLogging = New WadLogging(tConnection)

    End Sub

#End Region

#Region "Variablen"
    Private oLanguage As Language = New Language
    Private tConnection As New DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    Private dicTestartDef As New Dictionary(Of String, String)
    Private dicDefTestart As New Dictionary(Of String, String)
    Private dicContactDef As New Dictionary(Of String, String)
    Private dicDefContact As New Dictionary(Of String, String)
    Private dicVehicleDef As New Dictionary(Of String, String)
    Private dicDefVehicle As New Dictionary(Of String, String)
    Private bFirst As Boolean = True
    Private sActualBlockId As String = ""
    ''' <summary>
    ''' Set to True while SearchTestSubstances writes grid cells itself.
    ''' </summary>
    Private bLoadData As Boolean = False
    Private sFilename As String = ""
    Private bNorvivex As Boolean = False
    ''' <summary>
    ''' When True, SearchTestSubstances proceeds even with no selected cell.
    ''' </summary>
    Private bAddRow As Boolean = False  'Neu für Add Row
    Private bRowChange As Boolean = False
    Private nStyle As Integer = 0
    Dim dicRowsWithReadings As New Dictionary(Of String, String)
    Private nMaxRowBlocked As Integer = -1

#End Region

#Region "Formload"
    Private Sub WadTestblockMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option is read as one packed ARGB integer; for example -65536 (&HFFFF0000) gives
            ' opaque red. The default below has an alpha of 255.
            oAlternatingRowsColor = System.Drawing.Color.FromArgb(CInt(oOptions.Item("AlternatingRowsColor")))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If
        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions.Item("language").ToString
        Else
            ' The language id falls back to "2001" when the option is absent.
            sLanguageId = "2001"
        End If
        If oOptions.ContainsKey("NORVIVEX") Then
            bNorvivex = CType(oOptions("NORVIVEX"), Boolean)
        Else
            bNorvivex = False
        End If
        If bNorvivex Then
            Me.Frame1.Text = ""
        End If

        ' Date, vehicle, test type and contact data are filled first; the block is loaded last,
        ' with an empty id.
        PopulateDateOfConsultation()
        PopulateVehicle()
        PopulateTestArt()
        PopulateContact()
        PopulateBlockMain("")

    End Sub

#End Region

#Region "Speichern"

    Private Sub pbSave_Click(sender As System.Object, e As System.EventArgs) Handles pbSave.Click
        ' Save is raised only when SaveData reports success.
        If SaveData() Then
            RaiseEvent Save(Me, New System.EventArgs)
        End If

    End Sub

#End Region

#Region "Abbrechen"

    Private Sub pbCancel_Click(sender As System.Object, e As System.EventArgs) Handles pbCancel.Click
        ' Cancel is raised without saving anything.
        RaiseEvent Cancel(Me, New System.EventArgs)
    End Sub

#End Region

#Region "Testsubstanz suchen"

    Private Sub pbTestSubstances_Click(sender As Object, e As EventArgs) Handles pbTestSubstances.Click
        SearchTestSubstances()
    End Sub

    Private Sub SearchTestSubstances()

        If tblBlock.SelectedCells.Count = 0 And Not bAddRow Then
            MessageBox.Show(oLanguage.CT("Bitte wählen Sie bitte zuerst eine Zeile aus!"), oLanguage.CT("Testsubstanz suchen"))
            Exit Sub
        End If

        ' On the first call the dialog field is Nothing, so Visible throws; the empty Catch lets
        ' the search go on.
        Try
            If frmSubstanceSelect.Visible Then Exit Sub
        Catch
        End Try

        ' Commits any pending cell edit, so column 1 below holds the text the user typed.
        tblBlock.EndEdit()

        ' Any earlier dialog is disposed before a new one replaces it.
        If frmSubstanceSelect IsNot Nothing Then frmSubstanceSelect.Dispose()
        frmSubstanceSelect = New WadTestSubstanceSelect(tConnection, oOptions, False)

        Try
            ' Column 1 text prefills the search; if that cell holds Nothing, ToString throws and
            ' the dialog opens without a search.
            If Not String.IsNullOrWhiteSpace(tblBlock.Item(1, tblBlock.SelectedCells(0).RowIndex).Value.ToString) Then
                frmSubstanceSelect.Search(tblBlock.Item(1, tblBlock.SelectedCells(0).RowIndex).Value.ToString)
            Else
                frmSubstanceSelect.Search("")
            End If
        Catch
        End Try

        frmSubstanceSelect.ShowDialog()

        ' The flag is cleared after the Try, whether or not the Catch ran.
        bLoadData = True
        Try
            ' A blank selection leaves the row as it was.
            If Not String.IsNullOrWhiteSpace(frmSubstanceSelect.SelectedSubstance) Then
                ' Columns are filled in this order: 1 substance, 2 concentration id, 3
                ' concentration, 4 vehicle id, 5 vehicle text looked up in dicDefVehicle.
                tblBlock.Item(1, tblBlock.SelectedCells(0).RowIndex).Value = frmSubstanceSelect.SelectedSubstance
                tblBlock.Item(2, tblBlock.SelectedCells(0).RowIndex).Value = frmSubstanceSelect.SelectedConcentrationId
                tblBlock.Item(3, tblBlock.SelectedCells(0).RowIndex).Value = frmSubstanceSelect.SelectedConcentration
                tblBlock.Item(4, tblBlock.SelectedCells(0).RowIndex).Value = frmSubstanceSelect.SelectedVehicleId
                If String.IsNullOrWhiteSpace(frmSubstanceSelect.SelectedVehicleId) Then
                    tblBlock.Item(5, tblBlock.SelectedCells(0).RowIndex).Value = ""
                Else
                    ' An id missing from dicDefVehicle throws KeyNotFoundException. The Catch then
                    ' shows the message; columns 1 to 4 stay overwritten and column 5 keeps its old
                    ' text.
                    tblBlock.Item(5, tblBlock.SelectedCells(0).RowIndex).Value = dicDefVehicle(frmSubstanceSelect.SelectedVehicleId)
                End If
            End If
            ' Redraws the cell under edit so it shows the values written above.
            tblBlock.RefreshEdit()

        Catch ex As Exception
            MessageBox.Show(ex.Message, oLanguage.CT("Testsubstanz suchen"))
        End Try
        bLoadData = False

    End Sub

#End Region

#Region "New, Delete Block"

    Private Sub pbSaveBlock_Click(sender As Object, e As EventArgs) Handles pbSaveBlock.Click
        ' A new block is started and the block list reloaded only after a successful save.
        If SaveData() Then
            NewBlock(False)

            PopulateBlockMain("")

            ' Colours every column of the current row with the system highlight colours.
            For column As Integer = 0 To tblBlock.ColumnCount - 1
                tblBlock.Item(column, tblBlock.CurrentCell.RowIndex).Style.BackColor = SystemColors.Highlight
                tblBlock.Item(column, tblBlock.CurrentCell.RowIndex).Style.ForeColor = SystemColors.HighlightText
            Next
        End If

    End Sub

#End Region

#Region "Rows"

    Private Sub pbInsertRow_Click(sender As Object, e As EventArgs) Handles pbInsertRow.Click
        InsertRow()
    End Sub

    Private Sub pbAddRow_Click(sender As Object, e As EventArgs) Handles pbAddRow.Click
        AddRow()
    End Sub

    Private Sub pbCopyRow_Click(sender As Object, e As EventArgs) Handles pbCopyRow.Click
        CopyRow()
    End Sub


    Private Sub pbDeleteRow_Click(sender As Object, e As System.EventArgs) Handles pbDeleteRow.Click
        DeleteRow()
    End Sub

    Private Sub pbDeleteBlock_Click(sender As System.Object, e As System.EventArgs) Handles pbDeleteBlock.Click
        ' The block id shown in dfBlock decides which block is deleted.
        DeleteBlock(dfBlock.Text)
    End Sub

#End Region

    Private Sub pbNewBlock_Click(sender As Object, e As EventArgs) Handles pbNewBlock.Click
        NewBlock(False)
    End Sub

    Private Sub pbBlockCopy_Click(sender As Object, e As EventArgs) Handles pbBlockCopy.Click
        ' Same routine as the new-block button, but passes True.
        NewBlock(True)
    End Sub

#Region "Print"
    Private Sub pbBlockExport_Click(sender As Object, e As EventArgs) Handles pbBlockExport.Click
        ' The export button runs the print routine.
        PrintBlock()
    End Sub

#End Region

End Class
