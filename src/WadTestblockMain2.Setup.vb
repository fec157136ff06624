' A Windows Forms user control for editing test block rows in the tblBlock grid. The constructor
' applies the option dictionary, sets the allowed block number range and shows or hides controls.
' Load then fills the lookup dictionaries through the Populate methods before PopulateBlockMain
' loads the rows. The buttons raise the Save and Cancel events or open a modal substance picker
' whose result is written back into the selected row. oOptions is set in the constructor and read
' again in Load, and bLoadData is raised only while SearchTestsubstance writes into the grid from
' code.
Partial Public Class WadTestblockMain2
    Inherits System.Windows.Forms.UserControl

    Private WithEvents frmWadInfo As WadInfo

    Private oLanguage As New Language
    Private tConnection As New DB_Connection
    Private oOptions As New Dictionary(Of String, Object)

    Private dicBlockNr As New Dictionary(Of String, String)
    Private dicTestartDef As New Dictionary(Of String, String)
    Private dicDefTestart As New Dictionary(Of String, String)
    Private dicContactDef As New Dictionary(Of String, String)
    Private dicDefContact As New Dictionary(Of String, String)
    Private dicVehicleDef As New Dictionary(Of String, String)
    ''' <summary>
    ''' Keyed by vehicle id and returning readable text; SearchTestsubstance uses it for column 6,
    ''' and an unknown id throws inside that method's Try, so the error is shown in a message box.
    ''' </summary>
    Private dicDefVehicle As New Dictionary(Of String, String)
    Private dicManufactureDef As New Dictionary(Of String, String)
    Private dicDefManufacture As New Dictionary(Of String, String)
    Private dicSubstanceDef As New Dictionary(Of String, String)
    Private dicSubstanceDefMain As New Dictionary(Of String, String)
    Private dicDefSubstance As New Dictionary(Of String, String)
    Private sActualBlockId As String = ""
    ''' <summary>
    ''' True only while SearchTestsubstance writes the picked values into the grid, and reset
    ''' afterwards even when those writes fail, because the Try catches the exception.
    ''' </summary>
    Private bLoadData As Boolean = False
    Private bAlvarel As Boolean = False
    ''' <summary>
    ''' When True, SearchTestsubstance goes on even if no grid cell is selected.
    ''' </summary>
    Private bAddRow As Boolean = False
    Private bRowChange As Boolean = False
    Private nStyle As Integer = 0
    Private bNorvivex As Boolean = False
    Private bNorvivexExtendedDate As Boolean = False

    ' Declare the events that can be raised.

    Public Sub New(ByVal nZoomFactor As Single, _
                   ByVal tConnection As DB_Connection, _
                   ByVal oOptions As Dictionary(Of String, Object), _
                   ByVal bAlvarel As Boolean, _
                   ByVal bAlvarelCopy As Boolean, _
                   ByVal bNorvivex As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If Not oOptions Is Nothing Then
            ' Only an explicit False hides the substance button and its frame; a missing key keeps
            ' them as the designer set them.
            If oOptions.ContainsKey("ChooseSubstance") Then
                If CBool(oOptions("ChooseSubstance")) = False Then
                    pbTestSubstances.Enabled = False
                    pbTestSubstances.Visible = False
                    frTestSubstances.Visible = False
                End If
            End If
            If oOptions.ContainsKey("NorvivexExtendedTestSeriesManagement") Then
                bNorvivexExtendedDate = CBool(oOptions("NorvivexExtendedTestSeriesManagement"))
            End If
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CInt(oOptions("Style"))
                ' The style is stored twice, on oLanguage and in nStyle, from the same option
                ' value.
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            ' Stored only when options were passed; otherwise the field's empty dictionary stays,
            ' so Load's ContainsKey checks fall back to their defaults.
            Me.oOptions = oOptions
        End If

        ' Change Language
        oLanguage.ZoomFactor = nZoomFactor
        ' Runs after Style and ZoomFactor are set on oLanguage, so both are in place before the
        ' form is translated.
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection

        Me.bAlvarel = bAlvarel
        Me.bNorvivex = bNorvivex

        oLogging = New WadLogging(tConnection)

        ' Block numbers 1–399 are for ALVAREL tests and 400–999 for client tests. The default text
        ' is the lowest number in the range.
        If bAlvarel = True Then
            ' ALVAREL-Versuch
            dfBlock.MinValue = 1
            dfBlock.MaxValue = 399
            dfBlock.Text = "1"
        Else
            ' Auftraggeber-Versuch
            dfBlock.MinValue = 400
            dfBlock.MaxValue = 999
            dfBlock.Text = "400"
        End If

        If bAlvarelCopy = True Then
            cbDkgCopy.Visible = True
        End If

    End Sub

    Private Sub WadTestblockMain2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option holds a packed ARGB integer; without it a fixed pale colour is used.
            oAlternatingRowsColor = Color.FromArgb(CInt(oOptions.Item("AlternatingRowsColor")))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions.Item("language").ToString
        Else
            ' Fallback language id when the options give none.
            sLanguageId = "2001"
        End If

        ' The lookups are filled first, and the block rows last with an empty argument.
        PopulateVehicle()
        PopulateManufacture()
        PopulateSubstances()
        PopulateTestArt()
        PopulateContact()
        PopulateBlockMain("")
    End Sub

    Private Sub pbSave_Click(sender As System.Object, e As System.EventArgs) Handles pbSave.Click
        ' Save is raised only when SaveData reports success, so the host is not told about a
        ' failed save.
        If SaveData() Then
            RaiseEvent Save(Me, New EventArgs)
        End If
    End Sub

    Private Sub pbCancel_Click(sender As System.Object, e As System.EventArgs) Handles pbCancel.Click
        RaiseEvent Cancel(Me, New EventArgs())
    End Sub

    Private Sub pbTestSubstances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTestSubstances.Click
        SearchTestsubstance()
    End Sub

    Private Sub SearchTestsubstance()
        If tblBlock.SelectedCells.Count = 0 And Not bAddRow Then
            MessageBox.Show(oLanguage.CT("Bitte wählen Sie bitte zuerst eine Zeile aus!"), oLanguage.CT("Testsubstanz suchen"))
            Exit Sub
        End If
        Try
            ' On the first call frmSubstanceSelect is Nothing, so reading Visible throws; the
            ' empty Catch swallows that and a new dialog is created.
            If frmSubstanceSelect.Visible Then Exit Sub
        Catch
        End Try

        ' Commits any pending cell edit so that column 1 holds the typed text before it is read.
        tblBlock.EndEdit()

        If frmSubstanceSelect IsNot Nothing Then frmSubstanceSelect.Dispose()
        frmSubstanceSelect = New WadTestSubstanceNew(tConnection, oOptions)


        Try
            ' Pre-fills the dialog's search with the text in column 1 of the selected row; an
            ' empty value is skipped, and a Nothing value throws and is ignored.
            If Not String.IsNullOrWhiteSpace(tblBlock(1, tblBlock.SelectedCells.Item(0).RowIndex).Value.ToString) Then
                frmSubstanceSelect.Search(tblBlock(1, tblBlock.SelectedCells.Item(0).RowIndex).Value.ToString)
            End If
        Catch
        End Try

        frmSubstanceSelect.ShowDialog()

        bLoadData = True

        Try
            ' Nothing is written when the dialog closes without a selected substance.
            If Not String.IsNullOrWhiteSpace(frmSubstanceSelect.SelectedSubstance) Then
                tblBlock(9, tblBlock.SelectedCells.Item(0).RowIndex).Value = frmSubstanceSelect.SelectedSubstanceId        'Substance Id
                tblBlock(2, tblBlock.SelectedCells.Item(0).RowIndex).Value = frmSubstanceSelect.SelectedConcentrationId     'Concentration Id
                tblBlock(3, tblBlock.SelectedCells.Item(0).RowIndex).Value = frmSubstanceSelect.SelectedConcentration       'Concentration
                ' Column 6 first receives the vehicle id and is then overwritten below with the
                ' readable name, or with an empty string when there is no vehicle id.
                tblBlock(6, tblBlock.SelectedCells.Item(0).RowIndex).Value = frmSubstanceSelect.SelectedVehicleId           'Vehicle Id
                NewSubstance(frmSubstanceSelect.SelectedSubstanceId)
                If String.IsNullOrWhiteSpace(frmSubstanceSelect.SelectedVehicleId) Then
                    tblBlock(6, tblBlock.SelectedCells.Item(0).RowIndex).Value = ""                                         'Vehicle
                Else
                    tblBlock(6, tblBlock.SelectedCells.Item(0).RowIndex).Value = dicDefVehicle(frmSubstanceSelect.SelectedVehicleId) 'Vehicle lesbar
                End If
            End If

            ' Refreshes the active cell editor so that it shows the values written from code.
            tblBlock.RefreshEdit()
        Catch ex As Exception
            MessageBox.Show(ex.Message, oLanguage.CT("Testsubstanz suchen"))
        End Try

        bLoadData = False
    End Sub

End Class
